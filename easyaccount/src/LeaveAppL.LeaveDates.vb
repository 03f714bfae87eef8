' Handles leave-date entry for one employee on the leave application form. DataGridView1 has three
' editable columns: date, a type picked from a list, and a reason. Each is edited through a
' separate editor (DateEdit2, ComboBoxEdit1, TextEdit8) placed over the cell when the cell is
' clicked or entered, and its value is written back when the cell is left. Pressing Enter or Tab
' in the reason editor moves to a new row that starts one day later. Employee lookup filters
' EmpMaster as the name is typed and copies the chosen row into the detail boxes and EmpID, which
' is used by the duplicate-date query against leaveapplysub.
Partial Public Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub TextEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        ' Key code 13 is Enter, so Enter or Tab commits the reason; a blank or all-space reason
        ' stops the move and keeps focus in the editor.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit8.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type REASON FOR LEAVE..!!"
                ' Timer1 is switched on together with the status message here and switched off
                ' again on the success path below, so the two are always changed as a pair.
                Me.Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type REASON FOR LEAVE..!!", "REASON..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit8.Focus()
                Exit Sub
            End If

            With DataGridView1
                'DataGridView1 Auto Increment Row
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If

                ' The next row's date is filled only when it is blank, so dates already typed into
                ' later rows are kept.
                If Convert.ToString(.Item("datecol", .CurrentRow.Index + 1).Value) = "" Then
                    ' The current row's date cell is converted to Date here, before the Try, so it
                    ' must already hold a date value.
                    Dim DateCell As Date = .Item("datecol", .CurrentRow.Index).Value
                    Try
                        ' Builds the next day by adding one day, which rolls over month and year
                        ' ends under any short date format.
                        .Item("datecol", .CurrentRow.Index + 1).Value = DateCell.AddDays(1)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If


                ' Moving CurrentCell to the next row's date cell raises CellLeave for the reason
                ' cell, which saves TextEdit8's text, and then CellEnter, which places DateEdit2
                ' over the new cell.
                .CurrentCell = .Item("datecol", .CurrentRow.Index + 1)
            End With

            Me.Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced by whatever TCase returns for that character and the
        ' text already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    ''' <summary>
    ''' The leave numbers for CurAcYear are read highest first, and only the first row is used, so
    ''' the result is the largest number plus one. For example, existing numbers 3, 5 and 9 give 10.
    ''' A year with no applications starts again at 1.
    ''' </summary>
    Private Function NextLeaveNo() As Integer
        'CREATE CONNECTION OBJECT.
        'OPEN CONNECTION.
        'CREATE COMMAND OBJECT.
        'CLOSE CONNECTION AND DISPOSE OBJECT.

        'next transaction number
        Dim ConKey As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConTran As New SqlClient.SqlConnection(ConKey)
            ConTran.Open()
            Dim str As String = "SELECT leaveappno FROM leaveapply WHERE year=@year ORDER BY leaveappno DESC"
            Dim CMDTran As New SqlClient.SqlCommand(str, ConTran)
            CMDTran.Parameters.AddWithValue("@year", CurAcYear)
            ' CloseConnection makes closing the reader also close the connection, and the Using
            ' block disposes the connection when the function returns.
            Dim RDTran As SqlClient.SqlDataReader = CMDTran.ExecuteReader(CommandBehavior.CloseConnection)
            With RDTran
                If .HasRows Then
                    .Read()
                    NextLeaveNo = RDTran("leaveappno") + 1
                Else
                    NextLeaveNo = 1 'IF RECORD NOT FOUND, NEXT TRANSACTION NUMBER WILL BE SET TO 1.
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Clears ComboBoxEdit5 first so that repeated calls do not add duplicates, then adds every
    ''' leave number for CurAcYear in descending order. The function always returns Nothing.
    ''' </summary>
    Private Function LoadLeaveNos()
        ComboBoxEdit5.Properties.Items.Clear()

        Dim ConKey As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConTran As New SqlClient.SqlConnection(ConKey)
            ConTran.Open()
            Dim str As String = "SELECT leaveappno FROM leaveapply WHERE year=@year ORDER BY leaveappno DESC"
            Dim CMDTran As New SqlClient.SqlCommand(str, ConTran)
            CMDTran.Parameters.AddWithValue("@year", CurAcYear)
            Dim RDTran As SqlClient.SqlDataReader = CMDTran.ExecuteReader(CommandBehavior.CloseConnection)
            With RDTran
                If .HasRows Then
                    While .Read()
                        ComboBoxEdit5.Properties.Items.Add(RDTran("leaveappno"))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Row index -1 is the header and columns after 2 have no editor, so both are ignored. While
    ''' DataLoad is set, no editor is shown.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                Me.DateEdit2.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                ' GetCellDisplayRectangle is measured inside the grid, so adding the grid's Left
                ' and Top moves it into the coordinates of the grid's container. The size is taken
                ' from CurrentCell.
                Me.DateEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.DateEdit2.Visible = True
                Me.DateEdit2.Focus()
            End If
            If e.ColumnIndex = 1 Then
                Me.ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Me.ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.ComboBoxEdit1.Visible = True
                ' A blank type defaults to the first item in the list.
                If Trim(Me.ComboBoxEdit1.Text) = "" Then Me.ComboBoxEdit1.SelectedIndex = 0
                Me.ComboBoxEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                Me.TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Me.TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.TextEdit8.Visible = True
                Me.TextEdit8.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick body so that moving by keyboard or code also opens the matching
    ''' editor, for example after the reason editor's Enter moves to the next row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                Me.DateEdit2.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                Me.DateEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.DateEdit2.Visible = True
                Me.DateEdit2.Focus()
            End If
            If e.ColumnIndex = 1 Then
                Me.ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Me.ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.ComboBoxEdit1.Visible = True
                If Trim(Me.ComboBoxEdit1.Text) = "" Then Me.ComboBoxEdit1.SelectedIndex = 0
                Me.ComboBoxEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                Me.TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Me.TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                Me.TextEdit8.Visible = True
                Me.TextEdit8.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' A value is copied back only while its editor is visible, so leaving a cell whose editor was
    ''' never shown keeps the cell's value. Hiding the editor afterwards keeps a later leave from
    ''' writing the value twice.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 0 Then
                If Me.DateEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.DateEdit2.DateTime
                Me.DateEdit2.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If Me.ComboBoxEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit1.Text
                Me.ComboBoxEdit1.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Me.TextEdit8.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit8.Text
                Me.TextEdit8.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when this employee already has a leave row on ExDate under a different
    ''' application. Excluding LeaveApplicationID keeps an application being edited from matching
    ''' its own dates.
    ''' </summary>
    Private Function FindLeaveFoundOnThisDate(ByVal ExDate As Date) As Boolean
        Dim ConKey As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConEOD As New SqlClient.SqlConnection(ConKey)
            ConEOD.Open()
            Dim str As String = "SELECT date FROM leaveapplysub WHERE empid=@empid and leaveapplid <>@leaveapplid and date=@date"
            Dim CMDEOD As New SqlClient.SqlCommand(str, ConEOD)
            CMDEOD.Parameters.AddWithValue("@empid", EmpID)
            CMDEOD.Parameters.AddWithValue("@leaveapplid", LeaveApplicationID)
            ' The date is sent as month/day/year text, not as a Date value.
            CMDEOD.Parameters.AddWithValue("@date", Format(ExDate, "MM/dd/yyyy"))
            Dim RDEOD As SqlClient.SqlDataReader = CMDEOD.ExecuteReader(CommandBehavior.CloseConnection)
            With RDEOD
                If .HasRows Then
                    .Read()
                    Return True
                Else
                    Return False
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Resets the form to a blank state by disposing the components container and every control,
    ''' then rebuilding them with InitializeComponent and LoadSettings.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so the count drops each pass and index 0
        ' is always the next control left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        Me.LoadSettings()
    End Sub

    Private Sub NewLeaveApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLeaveApplicationToolStripMenuItem.Click
        ' The menu item reuses the toolbar button's Click handler through PerformClick, so both
        ' run the same reset code.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteApplicationToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the name box while it is blank or while the lookup grid has no rows.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If EmpMasterDataGridView.RowCount <= 0 Or Trim(TextEdit3.Text) = "" Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each change refills EmpMaster: the full list when the box is blank, otherwise only the names
    ''' matching the typed text. Errors are shown and the previous contents stay.
    ''' </summary>
    Private Sub TextEdit3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.TextChanged
        If Trim(TextEdit3.Text) = "" Then
            Try
                Me.TAEmpMaster.FillEmpName(Me.easyaccountDataSet.EmpMaster)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAEmpMaster.FillByEmpNameLike(Me.easyaccountDataSet.EmpMaster, TextEdit3.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' Up or Down moves into the leave grid only if it has rows; otherwise focus stays in the
        ' name box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DataGridView1.RowCount > 0 Then
                DataGridView1.Focus()
            Else
                TextEdit3.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With EmpMasterDataGridView
                If .RowCount > 0 Then
                    Me.TextEdit1.Text = .Item("empcodecol", .CurrentRow.Index).Value
                    Me.TextEdit2.Text = .Item("emptitlecol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = .Item("departmentcol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("designationcol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("gradecol", .CurrentRow.Index).Value
                    EmpID = .Item("empidcol", .CurrentRow.Index).Value
                    ' The name is set last, and this raises TextChanged again, which filters
                    ' EmpMaster by the full chosen name.
                    Me.TextEdit3.Text = .Item("empnamecol", .CurrentRow.Index).Value

                    '--- ITEM DETAILS ENTRY
                    ComboBoxEdit2.Focus()
                    Me.Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select EMPLOYEE NAME..!!"
                    Me.Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select EMPLOYEE NAME..!!", "EMPLOYEE NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit3.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copies the same employee fields as the name box's Enter handler, but does not check the row
    ''' count first, so a current row must exist.
    ''' </summary>
    Private Sub EmpMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmpMasterDataGridView.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With EmpMasterDataGridView
                Me.TextEdit1.Text = .Item("empcodecol", .CurrentRow.Index).Value
                Me.TextEdit2.Text = .Item("emptitlecol", .CurrentRow.Index).Value
                Me.TextEdit4.Text = .Item("departmentcol", .CurrentRow.Index).Value
                Me.TextEdit5.Text = .Item("designationcol", .CurrentRow.Index).Value
                Me.TextEdit6.Text = .Item("gradecol", .CurrentRow.Index).Value
                EmpID = .Item("empidcol", .CurrentRow.Index).Value
                Me.TextEdit3.Text = .Item("empnamecol", .CurrentRow.Index).Value
            End With

            With DataGridView1
                'DataGridView1 Auto Increment Row
                If .RowCount <= 0 Then .Rows.Add()
                .CurrentCell = .Item(0, 0)
            End With
            Me.Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Focus moves back to DateEdit1 before GroupControl5 is hidden.
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

End Class
