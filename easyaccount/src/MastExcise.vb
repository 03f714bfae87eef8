' Maintains the excise master table through a Windows Forms screen. The user types or picks a duty
' name in TextEdit1, and the grid is refilled from the table adapter as the text changes. Enter or
' Tab then moves through the rate, the calculation method and the active flag, and finally to a
' confirmation panel whose button saves the entry. ExID carries the id of the row loaded from the
' grid: zero makes the save insert a new row, while nonzero makes it update that row and lets
' Delete match it. Save and delete each run inside one SQL transaction and then reset the screen
' through ToolStripButton1.
Imports System.Configuration
Public Class MastExcise
    ''' <summary>
    ''' Id of the row copied from the grid into the editors, or 0 when nothing is loaded. The save
    ''' branch and the delete filter both depend on it, so every reset must set it back to 0.
    ''' </summary>
    Dim ExID As Integer

    ''' <summary>
    ''' While Timer1 is enabled, each tick flips the status label on or off, so the current warning
    ''' blinks. The handlers that accept input stop the timer and hide the label again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets to a blank new entry by throwing away every control and running InitializeComponent
    ''' again. That rebuilds the editors, the grid and the table adapter, which is why the adapter's
    ''' connection string and the caption have to be set again afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from Controls, so the control at index 0 is a different
        ' one on each pass, until the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        Me.TAExciseMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = GeneralSetting.FText("Excise Master")
        ExID = 0
        TextEdit1.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo MyENd
        ' The rights check and the confirmation both come before any connection is opened, so a
        ' refusal leaves nothing to roll back.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim DelRes As MsgBoxResult
        DelRes = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If DelRes = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strconn As String
        Dim SqlCn As System.Data.SqlClient.SqlConnection
        Dim SqlCm As System.Data.SqlClient.SqlCommand
        Dim SqlTn As System.Data.SqlClient.SqlTransaction

        strconn = ConfigurationManager.AppSettings("MyConnectionString")
        SqlCn = New System.Data.SqlClient.SqlConnection(strconn)
        SqlCn.Open()
        SqlCm = New System.Data.SqlClient.SqlCommand
        SqlCm.Connection = SqlCn
        SqlTn = SqlCn.BeginTransaction
        SqlCm.Transaction = SqlTn

        ' The row must match both the loaded id and the trimmed duty text. TextEdit1 is disabled
        ' once a row is loaded, which keeps the text from drifting away from ExID.
        SqlCm.CommandText = "DELETE excisemast WHERE  exciseid=@exciseid and exciseduty=@exciseduty"
        SqlCm.Parameters.AddWithValue("@exciseid", ExID)
        SqlCm.Parameters.AddWithValue("@exciseduty", Trim(Me.TextEdit1.Text))
        ' Zero affected rows means no loaded entry matched, for example when ExID is still 0 after
        ' a reset. The transaction is rolled back and the user is asked to select an entry.
        If SqlCm.ExecuteNonQuery() = 0 Then
            SqlTn.Rollback()
            SqlCn.Close()
            MsgBox("Please Select an Entry to DELETE..!!", MsgBoxStyle.Information, "DELETE..?!")
            Exit Sub
        End If

        SqlTn.Commit()
        MsgBox("Deleted Successfully..!!")

        SqlTn = Nothing
        SqlCm = Nothing
        SqlCn.Close()
        SqlCn.Dispose()
        ' After a successful delete, the screen is rebuilt empty and ExID goes back to 0.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
' Any runtime error after On Error lands here. A transaction or connection that was never created
' is still Nothing, so the checks skip it, as when Open fails.
MyENd:
        If SqlTn IsNot Nothing Then SqlTn.Rollback()
        If SqlCn IsNot Nothing Then SqlCn.Close()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Closing disposes the form first and then asks MemoryManagement to release memory. The same
    ''' pair is used by the toolbar button, by FormClosing and by the Escape key.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Entering the duty box refreshes the grid: all rows when the box is blank, otherwise the
    ''' adapter's Like query with the untrimmed text.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAExciseMastQuery.FillByExciseDuty(Me.EasyaccountDataSet.ExciseMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAExciseMastQuery.FillByExciseDutyLike(Me.EasyaccountDataSet.ExciseMastQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' The arrow keys hand focus to the grid only when it has rows to move through. Otherwise
        ' focus stays in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ExciseMastQueryDataGridView.RowCount > 0 Then
                ExciseMastQueryDataGridView.Focus()
            Else
                Me.TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.ExciseMastQueryDataGridView.RowCount > 0 Then
                ' A grid with rows means the highlighted match is taken as the entry being edited.
                ' Its values are copied in, ExID is set, and the key box is locked.
                With Me.ExciseMastQueryDataGridView
                    TextEdit1.Text = Trim(.Item("excisedutyCol", .CurrentRow.Index).Value)
                    ExID = .Item("exciseIDCol", .CurrentRow.Index).Value
                    ' The rate is shown using the CSGenDecNos format pattern, so its decimal
                    ' places follow that shared setting.
                    TextEdit2.Text = Format(.Item("taxCol", .CurrentRow.Index).Value, CSGenDecNos)
                    Me.ComboBoxEdit1.Text = .Item("calcmethodCol", .CurrentRow.Index).Value
                    CheckEdit2.Checked = .Item("ActiveCol1", .CurrentRow.Index).Value

                    Me.TextEdit2.Focus()
                    Me.TextEdit1.Enabled = False
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' No matching rows but some typed text is treated as a new duty name. ExID stays
                ' 0, so the later save inserts.
                If Trim(TextEdit1.Text) <> "" Then
                    TextEdit2.Focus()
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' Blank text with an empty grid starts the blinking status message, marks the
                    ' box with the error provider, and keeps focus there.
                    ToolStripStatusLabel1.Text = "Please Select/Type EXCISE DUTY..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit1, "Please Select/Type EXCISE DUTY..!!")
                    MessageBox.Show("Please Select/Type EXCISE DUTY..!!", "EXCISE DUTY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so the grid always shows the rows matching what has been typed so
    ''' far.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAExciseMastQuery.FillByExciseDuty(Me.EasyaccountDataSet.ExciseMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAExciseMastQuery.FillByExciseDutyLike(Me.EasyaccountDataSet.ExciseMastQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the duty box for as long as it is blank or holds only
    ''' spaces.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number and gives 0 for text that is not numeric. For example,
            ' "-5" gives -5 and is refused, while "abc" gives 0 and passes here.
            If Val(TextEdit2.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type EXISE DUTY Percentage..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type EXISE DUTY Percentage..!!")
                MessageBox.Show("Please Type EXCISE DUTY Percentage..!!", "EXCISE DUTY PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
            Else
                ComboBoxEdit1.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        'the allowable value of all duty 0 >= :: 0 = North east Exception..!!
        If Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Finishing the active flag shows the confirmation panel and puts focus on its save
            ' button.
            GroupControl2.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub NewTaxDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVATToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteVATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteVATToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The transaction is opened before the rights check, so each refusal path below must roll
        ' back and close the connection itself.
        On Error GoTo MyEnd
        Dim strconn As String
        Dim SqlCn As System.Data.SqlClient.SqlConnection
        Dim SqlCm As System.Data.SqlClient.SqlCommand
        Dim SqlTn As System.Data.SqlClient.SqlTransaction

        strconn = ConfigurationManager.AppSettings("MyConnectionString")
        SqlCn = New System.Data.SqlClient.SqlConnection(strconn)
        SqlCn.Open()
        SqlCm = New System.Data.SqlClient.SqlCommand
        SqlCm.Connection = SqlCn
        SqlTn = SqlCn.BeginTransaction
        SqlCm.Transaction = SqlTn
        ' ExID 0 takes the insert path and needs the RSave right. Any other value takes the update
        ' path and needs RModify.
        If ExID = 0 Then
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                SqlTn.Rollback()
                SqlCn.Close()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            SqlCm.CommandText = "INSERT INTO [dbo].[excisemast] ([exciseduty], [tax], [calcmethod], [Active]) VALUES (@exciseduty, @tax, @calcmethod, @active);"
            SqlCm.Parameters.AddWithValue("@exciseduty", Trim(TextEdit1.Text))
            ' CDec raises an error for blank or non-numeric rate text, such as "abc" that passed
            ' the Val check. The error jumps to MyEnd, which rolls back and shows the error number
            ' and message.
            SqlCm.Parameters.AddWithValue("@tax", CDec(TextEdit2.Text))
            SqlCm.Parameters.AddWithValue("@calcmethod", ComboBoxEdit1.Text)
            SqlCm.Parameters.AddWithValue("@active", CheckEdit2.Checked)
            SqlCm.ExecuteNonQuery()
        Else
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                SqlTn.Rollback()
                SqlCn.Close()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            ' The duty name is never changed by an update; it only takes part in matching the row,
            ' together with the id.
            SqlCm.CommandText = "UPDATE excisemast SET tax=@tax, calcmethod=@calcmethod, active=@active WHERE exciseid=@exciseid and exciseduty=@exciseduty"
            SqlCm.Parameters.AddWithValue("@tax", CDec(TextEdit2.Text))
            SqlCm.Parameters.AddWithValue("@calcmethod", ComboBoxEdit1.Text)
            SqlCm.Parameters.AddWithValue("@active", CheckEdit2.Checked)
            SqlCm.Parameters.AddWithValue("@exciseid", ExID)
            SqlCm.Parameters.AddWithValue("@exciseduty", Trim(TextEdit1.Text))
            SqlCm.ExecuteNonQuery()
        End If

        SqlTn.Commit()
        MsgBox("Saved Successfully..!!")

        SqlTn = Nothing
        SqlCm = Nothing
        SqlCn.Close()
        SqlCn.Dispose()
        ' A successful save also rebuilds the screen, which clears ExID so the next entry starts
        ' as an insert.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
MyEnd:
        If SqlTn IsNot Nothing Then SqlTn.Rollback()
        If SqlCn IsNot Nothing Then SqlCn.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Cancel hides the confirmation panel and sends the user back to the duty box without writing
    ''' anything.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl2.Visible = False
    End Sub

    ''' <summary>
    ''' Enter or Tab on a grid row loads it exactly as the duty box does when matches exist, and
    ''' locks the key box before editing moves to the rate.
    ''' </summary>
    Private Sub ExciseMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExciseMastQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.ExciseMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("excisedutyCol", .CurrentRow.Index).Value)
                ExID = .Item("exciseIDCol", .CurrentRow.Index).Value
                TextEdit2.Text = Format(.Item("taxCol", .CurrentRow.Index).Value, CSGenDecNos)
                Me.ComboBoxEdit1.Text = .Item("calcmethodCol", .CurrentRow.Index).Value
                CheckEdit2.Checked = .Item("ActiveCol1", .CurrentRow.Index).Value


                Me.TextEdit2.Focus()
                Me.TextEdit1.Enabled = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    Private Sub MastExcise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The adapter's connection string is taken from the application settings before the first
    ''' fill, which lists every duty.
    ''' </summary>
    Private Sub MastExcise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = GeneralSetting.FText("Excise Master")

        Me.TAExciseMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAExciseMastQuery.FillByExciseDuty(Me.EasyaccountDataSet.ExciseMastQuery)
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()

        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced with what TCase returns for that character and the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' For Tab, keyData is passed on as Keys.None, so the base class does not move focus and the
    ''' KeyDown handlers choose the next field. Escape asks for confirmation and disposes the form
    ''' on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim EscRes As MsgBoxResult
            EscRes = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If EscRes = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
