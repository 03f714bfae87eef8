''' <summary>
''' A DevExpress Windows Forms screen that reads, adds, edits and deletes rows of the fbtcat table,
''' where each row holds a category, a section code and a percentage. Typing in TextEdit1 refills
''' the bound grid, and the Enter or Tab key either copies the current grid row into the three
''' editors or starts a new entry. The field FBTID carries the chosen row's id from that pick to the
''' save and delete handlers. A value of 0 makes a save run an INSERT, and any other value makes it
''' run an UPDATE. After each successful save or delete, ToolStripButton1 rebuilds every control and
''' sets FBTID back to 0.
''' </summary>
Public Class MastFBT

    ' THIS PROGRAME IS HELPING TO FEED THE FBT BASIS WITH PERCENTAGE
    '


    Dim FBTID As Integer

    ''' <summary>
    ''' The label blinks by toggling its visibility on each tick while Timer1 is enabled. The key
    ''' handlers turn the timer on when a field is left blank, then turn it off and hide the label
    ''' once the input is accepted.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs the same refill as TextChanged, so the grid matches the current text each time the
    ''' field gets focus again.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus

        If Trim(TextEdit1.Text) = "" Then
            Try
                ' Blank text lists every category. Any other text goes untrimmed to the LIKE
                ' query. A failed fill only shows its message and leaves the old grid contents in
                ' place.
                TAFBTCatQuery.FillByFBTCat(Me.EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(Me.EasyaccountDataSet.FBTCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs on every keystroke, so the grid narrows as the user types.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAFBTCatQuery.FillByFBTCat(Me.EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(Me.EasyaccountDataSet.FBTCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Blank text cancels validation, which keeps focus in the category field.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' The Up and Down keys hand focus to the grid, but only when it has rows, so the arrows
        ' browse the filtered list. From there, FBTCatQueryDataGridView_KeyDown handles the pick.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If FBTCatQueryDataGridView.RowCount > 0 Then
                FBTCatQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Trim(TextEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type FRINGE BENEFIT TAX GATEGORY..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit1, "Please Select/Type FRINGE BENEFIT TAX GATEGORY..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Select/Type FRINGE BENEFIT TAX GATEGORY..!!", "FRINGE BENEFIT TAX GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                ' With rows present, the current grid row is taken even if its category differs
                ' from what was typed. For example, typing "MOT" with one matching row fills all
                ' three fields from that row and sets FBTID to its id, so the save becomes an
                ' UPDATE. TextEdit1 is then disabled, because UPDATE and DELETE match on both the
                ' id and the category text.
                If FBTCatQueryDataGridView.RowCount > 0 Then
                    With FBTCatQueryDataGridView
                        TextEdit1.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                        TextEdit2.Text = .Item("sectioncodecol", .CurrentRow.Index).Value
                        TextEdit3.Text = .Item("percentagecol", .CurrentRow.Index).Value
                        FBTID = .Item("fbtidcol", .CurrentRow.Index).Value
                        TextEdit2.Focus()
                        TextEdit1.Enabled = False
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DxErrorProvider1.ClearErrors()
                    End With
                Else
                    ' With no rows, FBTID keeps its current value, which is 0 after a reset, so
                    ' the typed category is saved as a new row.
                    TextEdit2.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DxErrorProvider1.ClearErrors()
                End If
            End If
        End If
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any error jumps to L0, including CDec failing on a percentage that is not numeric, and
        ' the transaction is rolled back there.
        On Error GoTo L0

        Dim cs As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlClient.SqlConnection(cs)
        con.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con

        ' The transaction is opened before the rights check, so a refusal can roll it back and
        ' dispose the connection the same way an error does.
        Dim trans As SqlClient.SqlTransaction
        trans = con.BeginTransaction
        cmd.Transaction = trans

        ' A value of 0 means nothing was picked from the grid.
        If FBTID = 0 Then
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                con.Dispose()
                Exit Sub
            End If
            ' The INSERT trims the category but stores the section code as typed. The UPDATE trims
            ' the section code.
            cmd.CommandText = "INSERT INTO [dbo].[fbtcat] ([fbtcat], [sectioncode], [percentage]) VALUES (@fbtcat, @sectioncode, @percentage);"
            cmd.Parameters.AddWithValue("@fbtcat", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@sectioncode", TextEdit2.Text)
            cmd.Parameters.AddWithValue("@percentage", CDec(TextEdit3.Text))
            cmd.ExecuteNonQuery()
        Else
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                con.Dispose()
                Exit Sub
            End If
            ' The stored row changes only when both fbtid and the trimmed category match it. The
            ' affected-row count is not read, so the success message follows any run that raises
            ' no error.
            cmd.CommandText = "UPDATE fbtcat SET sectioncode=@sectioncode, percentage=@percentage WHERE fbtid=@fbtid and fbtcat=@fbtcat"
            cmd.Parameters.AddWithValue("@sectioncode", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@percentage", CDec(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@fbtid", FBTID)
            cmd.Parameters.AddWithValue("@fbtcat", Trim(TextEdit1.Text))
            cmd.ExecuteNonQuery()
        End If

        ' After the commit, the connection is closed and the form is rebuilt for the next entry.
        ' Exit Sub stops the success path before it reaches L0.
        trans.Commit()
        MsgBox("Saved Successfully..!!")

        trans = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()

        ToolStripButton1.PerformClick()
        Exit Sub

' trans or con can still be Nothing here when the error came before they were assigned, such as a
' failed con.Open, so each one is checked first. The message is taken from the VB Err object.
L0:
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Non-blank text moves on to the percentage field, and blank text shows the prompt, error icon
    ''' and blinking label.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit2.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type FBT Clause of Section Code..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit2, "Please Type FBT Clause of Section Code..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type FFBT Clause of Section Code..!!", "FBT Clause of Section Code..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                TextEdit3.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns, given that character
    ''' and the current text.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A non-blank percentage shows GroupControl3 and moves focus to SimpleButton1, which performs
    ''' the save. SimpleButton2 hides the group again and returns focus to the category field.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit3.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type FBT PERCENTAGE..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit3, "Please Type FBT PERCENTAGE..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type FBT PERCENTAGE..!!", "FBT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
            Else
                GroupControl3.Visible = True
                SimpleButton1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub
    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub
    ''' <summary>
    ''' Unlike the other two fields, this one is not trimmed, so text made only of spaces passes
    ''' validation.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If TextEdit3.Text = "" Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl3.Visible = False
    End Sub
    ''' <summary>
    ''' Rights are checked before any connection is opened, so a refusal needs no cleanup. The user
    ''' must then confirm the delete.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0

        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim a As MsgBoxResult
        a = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If a = MsgBoxResult.No Then Exit Sub

        Dim cs As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlClient.SqlConnection(cs)
        con.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con

        Dim trans As SqlClient.SqlTransaction
        trans = con.BeginTransaction
        cmd.Transaction = trans

        Dim cnt As Integer
        ' The row is matched on FBTID and the trimmed category. When nothing matches, cnt is 0:
        ' the commit still runs and the form still resets, but no message appears.
        cmd.CommandText = "DELETE FROM fbtcat WHERE fbtid=@fbtid and fbtcat=@fbtcat"
        cmd.Parameters.AddWithValue("@fbtid", FBTID)
        cmd.Parameters.AddWithValue("@fbtcat", Trim(TextEdit1.Text))
        cnt = cmd.ExecuteNonQuery()

        trans.Commit()
        If cnt > 0 Then
            MsgBox("Deleted Successfully..!!")
        End If

        trans = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()

        ' Rebuilding the form clears the editors and sets FBTID back to 0.
        ToolStripButton1.PerformClick()
        Exit Sub

L0:
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Disposes the components container and every child control, then runs InitializeComponent
    ''' again to restore the designer state. Disposing a control removes it from Me.Controls, which
    ''' is why the loop that always takes index 0 ends. The connection string is applied again
    ''' because the table adapter is a new instance.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' Setting FBTID to 0 makes the next save an INSERT.
        Me.FBTID = 0
        TAFBTCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAFBTCatQuery.FillByFBTCat(Me.EasyaccountDataSet.FBTCatQuery)
        TextEdit1.Focus()
    End Sub
    ''' <summary>
    ''' The menu items reuse the toolbar handlers through PerformClick, so both routes share the
    ''' same rights checks and rebuild.
    ''' </summary>
    Private Sub NewTDSTCSCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTDSTCSCategoryToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub DeleteCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCategoryToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub
    ''' <summary>
    ''' Each exit route disposes the form and then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub MastFBT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' The adapter's connection string comes from the MyConnectionString app setting before the
    ''' first full fill.
    ''' </summary>
    Private Sub MastFBT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TAFBTCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAFBTCatQuery.FillByFBTCat(Me.EasyaccountDataSet.FBTCatQuery)
    End Sub
    ''' <summary>
    ''' Performs the same pick as the Enter or Tab key in TextEdit1 when the grid has rows. It reads
    ''' CurrentRow, which requires a current row to be set.
    ''' </summary>
    Private Sub FBTCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FBTCatQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With FBTCatQueryDataGridView
                TextEdit1.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("sectioncodecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("percentagecol", .CurrentRow.Index).Value
                FBTID = .Item("fbtidcol", .CurrentRow.Index).Value
                TextEdit2.Focus()
                TextEdit1.Enabled = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End With
        End If
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    ''' <summary>
    ''' Tab is changed to Keys.None before it reaches the base class, so Tab never moves focus on
    ''' its own and the KeyDown handlers control the field order. Escape asks for confirmation and
    ''' disposes the form if the user says yes. The base method is still called after that.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim a As MsgBoxResult
            a = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If a = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
