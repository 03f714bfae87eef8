' Maintains rows of the cstmast table in SQL Server, each a description, a percentage and two
' flags saved as freight and active. Typing in the description box refilters the grid through the
' TACSTMastQuery adapter. Enter or Tab on a grid row copies that row into the edit controls and
' stores its id in CSTID, which decides whether save inserts or updates. Enter and Tab walk focus
' from description to percentage to the two check boxes and then to the confirm group holding
' SimpleButton1. Save and delete each check the user's rights, run in their own connection and
' transaction built from the MyConnectionString setting, and then rebuild the form by clicking
' ToolStripButton1.
Imports System.Data.SqlClient
Imports System.IO.TextWriter
Imports System.Configuration
Imports System.Collections.Specialized

Public Class MastCST
    ''' <summary>
    ''' Id of the row loaded from the grid. 0 means no row is loaded, so SimpleButton1 inserts; any
    ''' other value makes it update, and ToolStripButton2 deletes that id.
    ''' </summary>
    Dim CSTID As Integer
    ''' <summary>
    ''' Flips the status label on every tick, so a message shown with Timer1.Enabled = True blinks
    ''' until a handler that accepts the input stops the timer and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Disposing a control removes it from Controls, so disposing Controls(0) over and over
        ' shrinks the count to zero; the form is then rebuilt from scratch by InitializeComponent.
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        ' The rebuilt adapter needs its connection string again, as in MastCST_Load, before
        ' TextEdit1 gets focus and its GotFocus handler fills the grid.
        TACSTMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Me.Text = GeneralSetting.FText("CST Master")
        ' Puts save back into insert mode for the blank form.
        CSTID = 0
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Loads the current grid row into the editors, doing the same as the row branch of
    ''' TextEdit1_KeyDown.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                TextEdit1.Text = Trim(.Item("cstDescCol", .CurrentRow.Index).Value)
                CSTID = .Item("cstIDCol", .CurrentRow.Index).Value
                TextEdit2.Text = Format(.Item("cstPerCol", .CurrentRow.Index).Value, CSGenDecNos)
                CheckEdit1.Checked = .Item("FreightCol", .CurrentRow.Index).Value
                CheckEdit2.Checked = .Item("ActiveCol1", .CurrentRow.Index).Value
                TextEdit2.Focus()
                ' The description is locked because UPDATE and DELETE match on both cstid and
                ' cstdesc, so a changed description would make them match no row.
                TextEdit1.Enabled = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Dim MyResult As MsgBoxResult
        Dim AppSettings As NameValueCollection = System.Configuration.ConfigurationManager.AppSettings()
        Dim connectionString As String = AppSettings("MyConnectionString")

        ' Any runtime error from here on jumps to Err, which rolls back, disposes the connection
        ' and shows the error number and text.
        On Error GoTo Err
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If

        MyResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If MyResult = vbNo Then Exit Sub
        Dim MyConnection As SqlConnection = New SqlConnection(connectionString)
        Dim MySqlCommand As SqlCommand
        Dim MyTrans As SqlTransaction
        Dim RAff As Integer

        MyConnection.Open()

        MySqlCommand = New SqlCommand
        MySqlCommand.Connection = MyConnection

        MyTrans = MyConnection.BeginTransaction
        MySqlCommand.Transaction = MyTrans
        ' If the id and trimmed description match no row, for example with CSTID 0 when nothing
        ' was loaded, RAff is 0, no success message appears and the form is still reset.
        MySqlCommand.CommandText = "DELETE cstmast " + _
                                    "WHERE  cstid=@cstid and cstdesc=@cstdesc"
        MySqlCommand.Parameters.AddWithValue("@cstid", CSTID)
        MySqlCommand.Parameters.AddWithValue("@cstdesc", Trim(TextEdit1.Text))
        RAff = MySqlCommand.ExecuteNonQuery()
        ' Commit runs whatever RAff is.
        MyTrans.Commit()
        If RAff > 0 Then
            MsgBox("Deleted Successfully..!!", vbOKOnly)
        End If

        MyTrans = Nothing
        MySqlCommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()

        ' Resets the form for the next entry.
        ToolStripButton1.PerformClick()
        Exit Sub
Err:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Closes the form by disposing it and then calling MemoryManagement.FlushMemory, as
    ''' ToolStripButton3, Escape and FormClosing also do.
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
    ''' Empty trimmed text fills the grid with FillByCSTDesc; otherwise FillByCSTDescLike gets the
    ''' untrimmed text. Fill errors are shown in a message box, not rethrown.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        If Trim(TextEdit1.Text) = "" Then
            Try
                TACSTMastQuery.FillByCSTDesc(EasyaccountDataSet.CSTMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TACSTMastQuery.FillByCSTDescLike(EasyaccountDataSet.CSTMastQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down moves into the grid only when it has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView1.RowCount > 0 Then
                DataGridView1.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        ' With rows present, the current grid row is taken even if the typed text differs from it.
        ' With no rows, nonblank text moves on as a new entry and keeps the current CSTID.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView1.RowCount > 0 Then
                With DataGridView1
                    TextEdit1.Text = Trim(.Item("cstDescCol", .CurrentRow.Index).Value)
                    CSTID = .Item("cstIDCol", .CurrentRow.Index).Value
                    TextEdit2.Text = Format(.Item("cstPerCol", .CurrentRow.Index).Value, CSGenDecNos)
                    CheckEdit1.Checked = .Item("FreightCol", .CurrentRow.Index).Value
                    CheckEdit2.Checked = .Item("ActiveCol1", .CurrentRow.Index).Value
                    TextEdit2.Focus()
                    TextEdit1.Enabled = False
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                If Trim(TextEdit1.Text) <> "" Then
                    TextEdit2.Focus()
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' Blank text starts the blinking status message, sets an error icon and shows
                    ' a message box, then keeps focus in the box.
                    ToolStripStatusLabel1.Text = "Please Select/Type CST Descriptioin..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit1, "Please Select/Type CST Descriptioin..!!")
                    MessageBox.Show("Please Select/Type CST Descriptioin..!!", "CST DESCRIPTION..?!", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same fill rule as TextEdit1_GotFocus, so the grid narrows with each keystroke.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                TACSTMastQuery.FillByCSTDesc(EasyaccountDataSet.CSTMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TACSTMastQuery.FillByCSTDescLike(EasyaccountDataSet.CSTMastQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            ' Cancelling validation keeps focus in TextEdit1 until it holds non-blank text.
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Non-numeric text and negative values are refused.
            If Not IsNumeric(TextEdit2.Text) OrElse Val(TextEdit2.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type CST Percentage..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type CST Percentage..!!")
                MessageBox.Show("Please Type CST Percentage..!!", "CST PERCENTAGE..?!", _
                               MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit2.Focus()
                Exit Sub
            Else
                ' Rounds to two places, so "4.5" becomes "4.50"; save later turns this text back
                ' into a number with CDec.
                TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
                CheckEdit1.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Only negatives are refused here. Val reads the leading numeric part, so "abc" gives 0
        ' and passes.
        If Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()
        End If
    End Sub

    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Shows the confirm group so SimpleButton1 can save or SimpleButton2 can cancel.
            GroupControl2.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both menu items reuse the toolbar handlers through PerformClick.
    ''' </summary>
    Private Sub NewTaxDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCSTToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteVATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCSTToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim AppSettings As NameValueCollection = System.Configuration.ConfigurationManager.AppSettings()
        Dim connectionString As String = AppSettings("MyConnectionString")
        Dim MySqlCommand As SqlCommand
        Dim MyResult As Integer
        Dim MyTrans As SqlTransaction
        On Error GoTo Err

        Dim MyConnection As SqlConnection = New SqlConnection(connectionString)
        MyConnection.Open()
        MySqlCommand = New SqlCommand
        MySqlCommand.Connection = MyConnection
        MyTrans = MyConnection.BeginTransaction
        MySqlCommand.Transaction = MyTrans

        ' The transaction is already open when rights are checked, so a refusal rolls it back and
        ' disposes the connection before leaving.
        If CSTID = 0 Then
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
                MyTrans.Rollback()
                MyConnection.Dispose()
                Exit Sub
            End If
            MySqlCommand.CommandText = "INSERT INTO [dbo].[cstmast] ([cstDesc], [cstper], [freight], [Active]) VALUES (@cstdesc, @cstper, @freight, @active);"
            MySqlCommand.Parameters.AddWithValue("@cstdesc", Trim(TextEdit1.Text))
            ' CDec raises an error on non-numeric text, which lands in Err. Every value except the
            ' id is sent as a string, and Checked becomes "True" or "False".
            MySqlCommand.Parameters.AddWithValue("@cstper", CStr(CDec(TextEdit2.Text)))
            MySqlCommand.Parameters.AddWithValue("@freight", CStr(CheckEdit1.Checked))
            MySqlCommand.Parameters.AddWithValue("@active", CStr(CheckEdit2.Checked))
            MyResult = MySqlCommand.ExecuteNonQuery
        Else
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
                MyTrans.Rollback()
                MyConnection.Dispose()
                Exit Sub
            End If
            ' The description is not changed; it only helps pick the row, together with the id.
            MySqlCommand.CommandText = "UPDATE cstmast " + _
                                        "SET cstper=@cstper, freight=@freight, active=@active " + _
                                        "WHERE cstid=@cstid and cstdesc=@cstdesc"
            MySqlCommand.Parameters.AddWithValue("@cstper", CStr(CDec(TextEdit2.Text)))
            MySqlCommand.Parameters.AddWithValue("@freight", CStr(CheckEdit1.Checked))
            MySqlCommand.Parameters.AddWithValue("@active", CStr(CheckEdit2.Checked))
            MySqlCommand.Parameters.AddWithValue("@cstid", CSTID)
            MySqlCommand.Parameters.AddWithValue("@cstdesc", Trim(TextEdit1.Text))
            MyResult = MySqlCommand.ExecuteNonQuery
        End If
        ' The success message shows even when the update matched no row, because MyResult is not
        ' checked.
        MyTrans.Commit()
        MsgBox("Saved Successfully..!!", vbOKOnly)

        MyTrans = Nothing
        MySqlCommand = Nothing

        MyConnection.Close()
        MyConnection.Dispose()

        ToolStripButton1.PerformClick()
        Exit Sub
Err:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Cancels the confirm step, hiding its group and returning focus to the description.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl2.Visible = False
    End Sub

    Private Sub MastCST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The connection string must be set before the first fill. This fill has no Try, unlike the
    ''' fills in the TextEdit1 handlers.
    ''' </summary>
    Private Sub MastCST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("CST Master")
        TACSTMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        TACSTMastQuery.FillByCSTDesc(EasyaccountDataSet.CSTMastQuery)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that character and
        ' the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so the base class does not move focus and
    ''' Tab navigation stays with the KeyDown handlers. Escape asks for confirmation and closes the
    ''' form on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Windows.Forms.Keys.Escape Then
            Dim r As MsgBoxResult
            r = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If r = vbYes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
