' Handles keyboard and focus behaviour for a company entry form. A start date picked in DateEdit1
' sets a 31 March closing date in DateEdit2, and DateEdit3 is then limited to the range between
' them. Enter or Tab in each KeyDown handler moves focus to a set next field. ProcessDialogKey
' suppresses the default Tab handling and asks for confirmation before closing on Escape. The form
' is also closed from a menu item, and a toolbar button is gated by a rights check.
Imports DevExpress.XtraEditors

Partial Public Class comp
    Inherits System.Windows.Forms.Form

    '*********************CODE*******************
    Private Sub DateEdit1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.LostFocus
        ' The period always ends on the next 31 March. For example, a start in June of year Y
        ' gives 31 March of Y+1, and a start in February of Y gives 31 March of Y.
        If Month(DateEdit1.DateTime) >= 4 Then
            DateEdit2.DateTime = New Date(Year(DateEdit1.DateTime) + 1, 3, 31)
        ElseIf Month(DateEdit1.DateTime) <= 3 Then
            DateEdit2.DateTime = New Date(Year(DateEdit1.DateTime), 3, 31)
        End If
        ' Keeps DateEdit3 inside the period just derived and resets it to the start date, so it
        ' has to run after DateEdit2 is set.
        DateEdit3.Properties.MaxValue = DateEdit2.DateTime
        DateEdit3.Properties.MinValue = DateEdit1.DateTime
        DateEdit3.DateTime = DateEdit1.DateTime
    End Sub

    Private Sub DateEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit3.GotFocus
        DateEdit3.ShowPopup()
    End Sub
    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        ' When the whole text is selected, the selection is cleared before the key is handled.
        If DateEdit3.SelectionLength = DateEdit3.Text.Length Then
            DateEdit3.SelectionLength = 0
        End If
        ' Key codes 13 and 9 are Enter and Tab.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            CheckEdit1.Focus()
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab becomes Keys.None before the base call, so the base form does not move focus; the
        ' KeyDown handlers choose the next field instead.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim res As MsgBoxResult
            res = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            ' A blank or whitespace-only short name shows the error and keeps focus in the field.
            If Trim(TextEdit6.Text) = "" Then
                Me.ErrorProvider1.SetError(TextEdit6, "Please Type COMPANY SHORT NAME..!!")
                Me.ToolStripStatusLabel1.Text = "Please Type/Select Company PLACE..!!"
                Me.Timer1.Enabled = True
                MessageBox.Show("Please Type COMPANY SHORT NAME..!!", "COMPANY SHORT NAME..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            Else
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                TextEdit2.Focus()
            End If
        End If
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit13.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the field.
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit12.Focus()
        End If
    End Sub
    Private Sub TextEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit13.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit13.Text)
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Shows a message and leaves the handler when HaveRight gives False for the "RDelete"
        ' right on this form's name.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            CheckEdit2.Focus()
        End If
    End Sub


End Class
'****************END OF CODE**********************
