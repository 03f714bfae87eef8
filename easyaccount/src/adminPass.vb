' Lets the logged-in user set a new password. SimpleButton1 first checks the two new-password
' entries locally, then runs one UPDATE that matches both the user name and the old password
' passed through MastUser.EncodePass. A zero row count is the only sign that the old password was
' wrong. SimpleButton2 closes the form without saving.
Imports System.Data.SqlClient

''' <summary>
''' Changes the password of the user logged in, after the old one is given.
''' </summary>
Public Class adminPass

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Both entries are trimmed, so a whitespace-only password counts as blank. Entries that
        ' differ only by outer spaces count as matching.
        If Trim(TextEdit2.Text) = "" Or Trim(TextEdit2.Text) <> Trim(TextEdit3.Text) Then
            MessageBox.Show("Password Does Not MATCH..!!", "WRONG PASSWORD..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit3.Text = ""
            TextEdit2.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("UPDATE usermast SET pass=@newpass WHERE username=@username and pass=@pass", Con)
            Cmd.Parameters.AddWithValue("@newpass", MastUser.EncodePass(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@username", If(MyUserName, ""))
            Cmd.Parameters.AddWithValue("@pass", MastUser.EncodePass(TextEdit1.Text))
            ' No row matched the user name and old password together, so nothing changed. Only the
            ' old-password field is cleared, and the new entries are kept.
            If Cmd.ExecuteNonQuery() = 0 Then
                MessageBox.Show("YOU DIDN'T PROVIDE A VALID PASSWORD..!!", "WRONG PASSWORD..!!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextEdit1.Text = ""
                TextEdit1.Focus()
                Exit Sub
            End If
        End Using
        MsgBox("Saved Successfully..!!")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
