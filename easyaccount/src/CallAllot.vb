' Lists service calls from the callmain table and lets the user assign or reassign a service
' engineer to each one, then saves the changes or exports the list to Excel. SimpleButton2 loads
' calls into DataGridView3 for one of three views chosen in RadioGroup1, and keeps each row's
' loaded empid in oldempidcol. The engineer cell is edited through TextEdit1, a box laid over
' column 6 that filters the DGVEmployee pick list as the user types. Enter copies the chosen
' employee's name and id into the row and moves to the next row. Saving writes only the rows whose
' empid changed, in one transaction, and then rebuilds the form through the reset button.
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class CallAllot
    ''' <summary>
    ''' Holds the id of the engineer picked in ComboBoxEdit1. LoadSettings resets it to 0.
    ''' </summary>
    Dim EmpID As Integer = 0
    ''' <summary>
    ''' When True, the grid's CellClick and CellEnter handlers do nothing. LoadSettings puts it back
    ''' to False.
    ''' </summary>
    Dim DGVLoad As Boolean = False
    ''' <summary>
    ''' Closing disposes the form and then runs MemoryManagement.FlushMemory. The exit button, the
    ''' exit menu item and a confirmed Escape use the same pair.
    ''' </summary>
    Private Sub CallAllot_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Tab is replaced by no key before the base handling, so the form's default Tab focus move
    ''' does not run; the KeyDown handlers below move focus themselves on Tab or Enter. Escape asks
    ''' first, and only a Yes answer disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim msgResult As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub CallAllot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText(Me.Text)
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Puts the form in its starting state: engineer list filled, picked id cleared and table
    ''' adapter pointed at the configured connection string. Both date pickers are limited to the
    ''' CSFromDate to CSToDate range, formatted with CSDateFormat, and both start at CSLastDate.
    ''' Focus goes to the first date so that keyboard entry follows the Enter chain.
    ''' </summary>
    Private Sub LoadSettings()
        LoadServiceEngs()
        EmpID = 0
        DGVLoad = False
        TAEmpMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit1 with every Service Engineer employee of the current company, sorted by
    ''' name. Each item is a LedList carrying the name and the empid, which SelectedIndexChanged
    ''' reads back. Items are only ever added, so the list starts empty only when the controls have
    ''' just been created, on load or after the reset.
    ''' </summary>
    Private Sub LoadServiceEngs()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlDataReader
            Dim MyCommand As New SqlCommand("SELECT empname, empid FROM empmaster WHERE compid=@compid and emptype='Service Engineer' ORDER BY empname", MyConnection)
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection once the loop ends.
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    Do While .Read() = True
                        ComboBoxEdit1.Properties.Items.Add(New LedList(MyReader("empname"), MyReader("empid")))
                    Loop
                End If
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Entering the overlay shows the pick list and refills the EmpMaster table. A blank box loads
    ''' all service engineers; otherwise FillByEmpTypeNameLike loads those matching the typed text.
    ''' A failed fill shows the error text and leaves the list as it was.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        DGVEmployee.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAEmpMaster.FillByEmpTypeName(EasyaccountDataSet1.EmpMaster, MyCompanyID, "Service Engineer")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAEmpMaster.FillByEmpTypeNameLike(EasyaccountDataSet1.EmpMaster, MyCompanyID, TextEdit1.Text, "Service Engineer")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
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
    ''' Resets the form by disposing its components and every control, then recreating them with
    ''' InitializeComponent and LoadSettings. Disposing a control removes it from Controls, which
    ''' shrinks Count and ends the loop. The grid comes back empty, so the calls must be loaded
    ''' again with SimpleButton2.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Call InitializeComponent()
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Repeats the GotFocus fill on every change, so the pick list narrows as the user types.
    ''' Clearing the text, or leaving only spaces, brings back every service engineer.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVEmployee.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAEmpMaster.FillByEmpTypeName(EasyaccountDataSet1.EmpMaster, MyCompanyID, "Service Engineer")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAEmpMaster.FillByEmpTypeNameLike(EasyaccountDataSet1.EmpMaster, MyCompanyID, TextEdit1.Text, "Service Engineer")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected the selection is dropped, so the next keystroke
        ' does not wipe the full date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only option index 2, the per-engineer list, needs an engineer name, so only then does focus
    ''' go to ComboBoxEdit1. The other two options go straight to the load button.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup1.SelectedIndex = 2 Then
                ComboBoxEdit1.Focus()
            Else
                SimpleButton2.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opening the popup on focus lets the user pick an engineer from the keyboard at once.
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton2.Focus()
        End If
    End Sub
    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down hands focus to the pick list when it has rows, so the user can step through
        ' the matches. With no rows, focus stays in the overlay.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVEmployee.RowCount > 0 Then
                DGVEmployee.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        ' Enter or Tab with text and at least one match takes the pick list's current row. The
        ' overlay text is set to the name first because moving the current cell raises CellLeave,
        ' which copies the overlay text into the engineer cell; otherwise the cell would get the
        ' typed fragment. Focus then moves to the next row's engineer cell, wrapping to row 0 from
        ' the last row, so a run of calls can be assigned with Enter alone.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) <> "" And DGVEmployee.RowCount > 0 Then
                With DataGridView3
                    TextEdit1.Text = DGVEmployee.Item("empnamecol1", DGVEmployee.CurrentRow.Index).Value()
                    .Item("serviceengcol", .CurrentRow.Index).Value = DGVEmployee.Item("empnamecol1", DGVEmployee.CurrentRow.Index).Value()
                    .Item("empidcol", .CurrentRow.Index).Value = DGVEmployee.Item("empidcol1", DGVEmployee.CurrentRow.Index).Value()
                    If .RowCount - 1 = .CurrentRow.Index Then
                        .CurrentCell = .Item("serviceengcol", 0)
                    Else
                        .CurrentCell = .Item("serviceengcol", .CurrentRow.Index + 1)
                    End If
                End With
            Else
                With DataGridView3
                    ' An empty search or no matches clears the assignment. EmpID 0 is what the
                    ' unallotted query selects, so Save returns the call to the unallotted list.
                    ' The overlay is cleared too, as CellLeave copies its text into the cell.
                    TextEdit1.Text = ""
                    .Item("serviceengcol", .CurrentRow.Index).Value = ""
                    .Item("empidcol", .CurrentRow.Index).Value = 0
                    If .RowCount - 1 = .CurrentRow.Index Then
                        .CurrentCell = .Item("serviceengcol", 0)
                    Else
                        .CurrentCell = .Item("serviceengcol", .CurrentRow.Index + 1)
                    End If
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView3 from callmain for the current company and accounting year, newest
    ''' first. Option 0 lists every call with empid 0 whatever the dates. Option 1 lists calls with
    ''' any engineer in the date range, and option 2 lists calls whose serviceengineer text equals
    ''' the combo text in that range. All five parameters are always added, and each query uses only
    ''' the ones it names.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DataGridView3.Rows.Clear()
        Dim index As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlDataReader
            Dim sql As String = ""
            If RadioGroup1.SelectedIndex = 0 Then
                sql = "SELECT * from callmain WHERE compid=@compid and year=@year and empid=0 ORDER BY Date DESC"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                sql = "SELECT * from callmain WHERE date>=@fromdate and date<=@todate and compid=@compid and year=@year and empid>0 ORDER BY Date DESC"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                sql = "SELECT * from callmain WHERE date>=@fromdate and date<=@todate and compid=@compid and year=@year and serviceengineer=@serviceengineer ORDER BY Date DESC"
            End If

            Dim MyCommand As New SqlCommand(sql, MyConnection)
            MyCommand.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            MyCommand.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@year", CurAcYear)
            MyCommand.Parameters.AddWithValue("@serviceengineer", ComboBoxEdit1.Text)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If MyReader.HasRows Then
                Do While MyReader.Read() = True
                    With DataGridView3
                        ' The grid was cleared above, so index counts the added rows from 0 and
                        ' points at the row just added.
                        .Rows.Add()
                        .Item("callnocol", index).Value = MyReader("callnumber")
                        .Item("datecol", index).Value = Format(MyReader("date"), "dd/MM/yyyy")
                        .Item("customernamecol", index).Value = MyReader("customername")
                        .Item("complaintcol", index).Value = MyReader("complaint")
                        .Item("callrecdbycol", index).Value = MyReader("callreceivedby")
                        .Item("calltypecol", index).Value = MyReader("calltype")
                        .Item("callidcol", index).Value = MyReader("callid")
                        .Item("empidcol", index).Value = MyReader("empid")
                        ' Keeps the empid as loaded; Save compares it with empidcol to find the
                        ' rows that were reassigned.
                        .Item("oldempidcol", index).Value = MyReader("empid")
                        .Item("serviceengcol", index).Value = MyReader("serviceengineer")
                        .Item("reportidcol", index).Value = MyReader("reportid")
                        index = index + 1
                    End With
                Loop
            End If
        End Using
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' A negative index means nothing is selected, so EmpID keeps its value. Otherwise it takes
        ' the id stored in the selected LedList item.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim itm As LedList = ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex())
        EmpID = itm.ItemData
    End Sub

    ''' <summary>
    ''' A click on column 6 opens the overlay editor on that cell. Rows whose reportidcol is above 0
    ''' return at column 6 or beyond, so those calls cannot be reassigned here. The cell's display
    ''' rectangle is relative to the grid, so the grid's Left and Top are added: a cell at X 300 in
    ''' a grid at Left 12 puts the overlay at 312.
    ''' </summary>
    Private Sub DataGridView3_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        If DGVLoad Then Exit Sub
        With DataGridView3
            If e.RowIndex >= 0 Then
                If .Item("reportidcol", e.RowIndex).Value > 0 Then
                    If e.ColumnIndex >= 6 Then Exit Sub
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds( _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub

    ''' <summary>
    ''' Does the same as CellClick, so keyboard moves into column 6 also open the overlay on the new
    ''' row. These include the moves made by TextEdit1_KeyDown and DGVEmployee_KeyDown.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        If DGVLoad Then Exit Sub
        With DataGridView3
            If e.RowIndex >= 0 Then
                If .Item("reportidcol", e.RowIndex).Value > 0 Then
                    If e.ColumnIndex >= 6 Then Exit Sub
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds( _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Leaving column 6 while the overlay shows writes its text into the cell and hides the
    ''' overlay. If the overlay is already hidden, the cell is left as it is.
    ''' </summary>
    Private Sub DataGridView3_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellLeave
        With DataGridView3
            If e.ColumnIndex = 6 Then
                If Not TextEdit1.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes engineer changes back to callmain. All UPDATEs share one transaction, and any error
    ''' jumps to err_Save, which rolls back the whole save and shows the error number and text.
    ''' Example: a row loaded with empid 0 and given engineer 7 has empidcol 7 against oldempidcol
    ''' 0, so it is updated; a row whose id is unchanged is skipped.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error GoTo err_Save
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCommand As SqlCommand
        Dim MyConnection As New SqlConnection(MyConnectionString)
        MyConnection.Open()
        MyCommand = New SqlCommand
        MyCommand.Connection = MyConnection
        Dim myTrans As SqlTransaction
        myTrans = MyConnection.BeginTransaction
        MyCommand.Transaction = myTrans
        If DataGridView3.RowCount > 0 Then
            With DataGridView3
                Dim i As Integer
                For i = 0 To .RowCount - 1
                    If CInt(.Item("empidcol", i).Value) <> CInt(.Item("oldempidcol", i).Value) Then
                        MyCommand.CommandText = "UPDATE callmain SET empid=@empid, serviceengineer=@serviceengineer WHERE callid=@callid and compid=@compid and year=@year"
                        ' The same command object serves every row, so the previous row's
                        ' parameters are cleared first.
                        MyCommand.Parameters.Clear()
                        MyCommand.Parameters.AddWithValue("@empid", CInt(.Item("empidcol", i).Value))
                        MyCommand.Parameters.AddWithValue("@serviceengineer", CStr(.Item("serviceengcol", i).Value))
                        MyCommand.Parameters.AddWithValue("@callid", CInt(.Item("callidcol", i).Value))
                        MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                        MyCommand.Parameters.AddWithValue("@year", CurAcYear)
                        MyCommand.ExecuteNonQuery()
                    End If
                Next
            End With
        End If
        myTrans.Commit()
        ' The commit runs even when the grid is empty, but the message shows only when there were
        ' rows.
        If DataGridView3.RowCount > 0 Then MsgBox("Call Allotment SAVED Successfully..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        myTrans = Nothing
        MyCommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        ' After saving, the form is reset through the reset button, which empties the grid.
        ToolStripButton1.PerformClick()
        Exit Sub
err_Save:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Export needs the RExcel right for this form's name; without it the user gets a message
        ' and nothing is exported.
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Call ExportExcel()
    End Sub
    ''' <summary>
    ''' Opens a new Excel workbook and writes the company name in row 1, a heading for the chosen
    ''' option in row 3, the column headers in row 5 and one row per call from row 6. Only the first
    ''' ColumnCount minus 4 grid columns are written, so the last four never reach the sheet; with
    ''' 11 grid columns that is 7, A to G. Excel is left visible, under user control and minimized,
    ''' and the references are released.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim XL As Microsoft.Office.Interop.Excel.Application
        Dim XBook As Microsoft.Office.Interop.Excel.Workbook
        Dim XSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim CellRange As Microsoft.Office.Interop.Excel.Range
        XL = CreateObject("Excel.Application")
        XL.Visible = True
        XBook = XL.Workbooks.Add
        XSheet = XBook.ActiveSheet
        Dim iRow As Integer = 1
        With XSheet
            'Write the company name and heading of the statement
            With .Range("A" & CStr(iRow), "A" & CStr(iRow)).Resize(, DataGridView3.ColumnCount - 4)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = MyCompanyName
            End With
            iRow = iRow + 2
            With .Range("A" & CStr(iRow), "A" & CStr(iRow)).Resize(, DataGridView3.ColumnCount - 4)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                If RadioGroup1.SelectedIndex = 0 Then
                    .Value = "ALL UNALLOTED SERVICE CALL LIST..."
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    .Value = "FROM DATE " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " TO " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " ALL SERVICE CALL ALLOTMENT LIST..."
                ElseIf RadioGroup1.SelectedIndex = 2 Then
                    .Value = "FROM DATE " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " TO " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " " & ComboBoxEdit1.Text & " SERVICE CALL ALLOTMENT LIST..."
                End If

            End With
            iRow = iRow + 2

            With .Range("A" & CStr(iRow), "A" & CStr(iRow)).Resize(, DataGridView3.ColumnCount - 4)
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With
            For i = 0 To DataGridView3.ColumnCount - 5
                XSheet.Cells(iRow, i + 1).value = DataGridView3.Columns.Item(i).HeaderText
            Next
            iRow = iRow + 1
            With DataGridView3
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 5
                        ' Grid row i goes to sheet row i plus iRow, so grid row 0 lands on row 6,
                        ' just below the headers.
                        XSheet.Cells(i + iRow, j + 1).value = Trim(.Item(j, i).Value)
                    Next
                Next
            End With

            ' After the loop i equals RowCount, so the bordered block starts at the header row and
            ' spans RowCount + 1 rows. With 3 calls that is 4 rows, A to G.
            CellRange = .Range("A" & CStr(iRow - 1), "G" & CStr(iRow - 1)).Resize(i + 1)
            With CellRange
                .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
            End With
            CellRange = .Range("E2", "D2")
            CellRange.NumberFormat = "0.00"
            ' AutoFit widens columns A through ColumnCount minus 3, one more column than was
            ' written.
            CellRange = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 3)
            CellRange.EntireColumn.AutoFit()
            ' UserControl keeps Excel open for the user after this method drops its references.
            XL.UserControl = True
            XL.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
            CellRange = Nothing
            XSheet = Nothing
            XBook = Nothing
            XL = Nothing
        End With
    End Sub

    Private Sub DGVEmployee_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVEmployee.CellContentClick

    End Sub

    ''' <summary>
    ''' Enter or Tab in the pick list assigns the current employee to the current call. It takes the
    ''' same steps as the matching branch of TextEdit1_KeyDown: overlay text set first, then a move
    ''' to the next row or a wrap to row 0.
    ''' </summary>
    Private Sub DGVEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVEmployee.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView3
                TextEdit1.Text = DGVEmployee.Item("empnamecol1", DGVEmployee.CurrentRow.Index).Value()
                .Item("serviceengcol", .CurrentRow.Index).Value = DGVEmployee.Item("empnamecol1", DGVEmployee.CurrentRow.Index).Value()
                .Item("empidcol", .CurrentRow.Index).Value = DGVEmployee.Item("empidcol1", DGVEmployee.CurrentRow.Index).Value()
                If .RowCount - 1 = .CurrentRow.Index Then
                    .CurrentCell = .Item("serviceengcol", 0)
                Else
                    .CurrentCell = .Item("serviceengcol", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' The menu items forward to toolbar buttons with PerformClick, so each action lives in one
    ''' place: Refresh resets the form and Export goes through the rights check.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub
    ''' <summary>
    ''' Saving from the menu runs the toolbar save, including its reset afterwards.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton4.PerformClick()
    End Sub

End Class
