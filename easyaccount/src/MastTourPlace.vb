' Maintains a list of tour places: the grid shows stored places filtered by what is typed, and a
' confirmed save or a delete changes the mastplace table. Typing or focusing the text box refills
' the grid through the TAMastPlace adapter. Enter or Tab picks a row and shows the confirmation
' group, whose Save button writes the place. After a save or delete commits, ToolStripButton1
' rebuilds the whole form, so the adapter's connection string must be set again after every
' rebuild.
Imports System.Data.SqlClient
Public Class MastTourPlace
    ''' <summary>
    ''' Tab is turned into Keys.None before the base call so the form does not move focus;
    ''' TextEdit1_KeyDown handles Tab itself. Escape asks for confirmation, and Yes disposes the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        Else
            If keyData = Keys.Escape Then
                Dim ans As Microsoft.VisualBasic.MsgBoxResult
                ans = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ans = MsgBoxResult.Yes Then
                    Me.Dispose()
                    MemoryManagement.FlushMemory()
                End If
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub MastTourPlace_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub MastTourPlace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer-created adapter gets its connection string from the MyConnectionString app
        ' setting here, before any fill runs.
        TAMastPlace.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

    End Sub
    ''' <summary>
    ''' Resets the form by disposing every control and running InitializeComponent again, which
    ''' gives blank fields and a new adapter. The save and delete handlers call it after they commit
    ''' so the form starts over.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()

        MemoryManagement.FlushMemory()
        ' The rebuilt adapter has lost the string set in Load, so it is assigned again here.
        TAMastPlace.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TextEdit1.Focus()
    End Sub
    ''' <summary>
    ''' An empty box loads every place through FillByPlace; otherwise FillByPlaceLike narrows the
    ''' list using the typed text. TextChanged repeats the same logic on each keystroke.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAMastPlace.FillByPlace(Me.EasyAccountDataSet.MastPlace)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAMastPlace.FillByPlaceLike(Me.EasyAccountDataSet.MastPlace, TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down moves focus into the grid only when it has rows, so arrow keys can pick a
        ' place.
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If MastPlaceDataGridView.RowCount > 0 Then
                MastPlaceDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit1.Text) = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select TOUR PLACE..!!", "TOUR PLACE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()

                Exit Sub
            End If
            ' With rows present, the place in the grid's current row replaces the typed text. This
            ' also fires TextChanged and refilters the grid. In both branches the confirmation
            ' group appears with its Save button focused.
            If Me.MastPlaceDataGridView.RowCount > 0 Then
                TextEdit1.Text = Me.MastPlaceDataGridView.Item("placecol", Me.MastPlaceDataGridView.CurrentRow.Index).Value
                Me.GroupControl5.Visible = True
                Me.SimpleButton1.Focus()
            Else
                Me.GroupControl5.Visible = True
                Me.SimpleButton1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is passed through CurBalance.TCase together with the current text,
        ' and the returned character is the one that is entered.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAMastPlace.FillByPlace(Me.EasyAccountDataSet.MastPlace)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAMastPlace.FillByPlaceLike(Me.EasyAccountDataSet.MastPlace, TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            ' Cancelling validation keeps focus in the box while it is empty or holds only spaces.
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub MastPlaceDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MastPlaceDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' Copies the chosen place back into the text box and returns focus there, so a second
            ' Enter in the box leads on to the save prompt.
            TextEdit1.Text = Me.MastPlaceDataGridView.Item("placecol", Me.MastPlaceDataGridView.CurrentRow.Index).Value
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        ' Hides the confirmation group without saving.
        Me.GroupControl5.Visible = False
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to L0, which rolls back, disposes and reports
        ' Err.Number and Err.Description.
        On Error GoTo L0

        Dim constr As String
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(constr)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim trans As SqlTransaction
        trans = conn.BeginTransaction()
        cmd.Transaction = trans
        ' The rights check runs after the transaction is open, so its early exit closes the
        ' connection.
        If Not GeneralSetting.HaveRight(Me.Name, "RSave") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            conn.Close()

            Exit Sub
        End If
        If Not Trim(TextEdit1.Text) = "" Then
            Dim no As Integer
            ' This UPDATE writes the same value back, so it acts as an existence test. For
            ' example, if "Goa" is already stored it affects one row and nothing is inserted; if
            ' not, it affects zero rows and the INSERT runs.
            cmd.CommandText = "UPDATE mastplace SET place=@place WHERE place=@place"
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit1.Text))
            no = cmd.ExecuteNonQuery()
            If no = 0 Then
                ' The INSERT reuses the @place parameter already attached to cmd, so the same
                ' trimmed text is stored.
                cmd.CommandText = "INSERT INTO [dbo].[mastplace]([place]) VALUES (@place);"
                cmd.ExecuteNonQuery()
            End If
        End If
        ' The commit also runs when the box is empty; no statement ran in that case, and no
        ' message is shown.
        trans.Commit()
        If Not Trim(TextEdit1.Text) = "" Then CurBalance.msg("TOUR PLACE SAVED Successfully..!!", "SAVED..!!")
        trans.Dispose()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()
        ' Rebuilds the form after a successful save.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If trans IsNot Nothing Then trans.Rollback()
        If cmd IsNot Nothing Then cmd.Dispose()
        If conn IsNot Nothing Then conn.Close() : conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        ' Unlike in save, rights are checked before any connection is opened.
        If Not GeneralSetting.HaveRight(Me.Name, "RDelete") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")

            Exit Sub
        End If
        Dim constr As String
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(constr)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim trans As SqlTransaction
        trans = conn.BeginTransaction()
        cmd.Transaction = trans

        If Not Trim(TextEdit1.Text) = "" Then
            ' Deletes every mastplace row whose place equals the trimmed text, inside the
            ' transaction that is committed below.
            cmd.CommandText = "DELETE FROM mastplace WHERE place=@place"
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit1.Text))
            cmd.ExecuteNonQuery()

        End If
        trans.Commit()
        If Not Trim(TextEdit1.Text) = "" Then CurBalance.msg("TOUR PLACE SAVED Successfully..!!", "SAVED..!!")
        trans.Dispose()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If trans IsNot Nothing Then trans.Rollback()
        If cmd IsNot Nothing Then cmd.Dispose()
        If conn IsNot Nothing Then conn.Close() : conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub NewPlaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPlaceToolStripMenuItem.Click
        ' The menu items only forward to the toolbar buttons, so new and delete behave the same
        ' whichever control starts them.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Disposing the form closes it, and FlushMemory is then called after it.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
End Class
