' Saves a new user to usermast once rights, a 6-10 character name, matching passwords and a user
' type are checked. EncodePass turns the trimmed password into a string of binary digits, which
' the save handler stores in pass. One SqlCommand first checks that the name is free, then is
' reused for the insert.
Imports System.Data.SqlClient

''' <summary>
''' Creates a login in usermast, with its password stored the way Login encodes it.
''' </summary>
Public Class MastUser

    ''' <summary>
    ''' The stored form of a password, built as Login builds it to compare.
    ''' </summary>
    Friend Shared Function EncodePass(ByVal Pass As String) As String
        Dim Text As String
        Dim NewSet As String = ""
        ' Trim drops outer spaces before encoding, so an empty or all-space password gives an
        ' empty result.
        For I As Integer = 1 To Len(Trim(Pass))
            Text = Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Trim(Pass), I), 1)) + I
            ' CChar keeps only the first digit of that number. For "a" at position 1: 97 + 1 = 98,
            ' text "98", first character '9', code 57.
            Dim N As Integer = Convert.ToInt32(CChar(Text))
            Dim Bin As String = ""
            ' Digits are added at the front, so 57 becomes 111001; nothing separates one
            ' character's bits from the next.
            Do While N > 0
                Bin = CStr(N Mod 2) & Bin
                N = N \ 2
            Loop
            NewSet = NewSet + Bin
        Next
        Return NewSet
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If Len(Trim(TextEdit1.Text)) < 6 Or Len(Trim(TextEdit1.Text)) > 10 Then
            MessageBox.Show("Username must be 6 - 10 Characters Only...", "USER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit1.Focus()
        ElseIf Trim(TextEdit2.Text) = "" Or Trim(TextEdit2.Text) <> Trim(TextEdit3.Text) Then
            MessageBox.Show("Password Does Not MATCH..!!", "WRONG PASSWORD..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit3.Text = ""
            TextEdit2.Focus()
        ElseIf Trim(ComboBoxEdit1.Text) = "" Then
            MessageBox.Show("Please Select USER TYPE..!!", "USER TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ComboBoxEdit1.Focus()
        Else
            Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
                Con.Open()
                Dim Cmd As New SqlCommand("SELECT userid FROM usermast WHERE username=@username", Con)
                Cmd.Parameters.AddWithValue("@username", Trim(TextEdit1.Text))
                ' ExecuteScalar gives Nothing only when no row matches, so any match stops the
                ' save.
                If Cmd.ExecuteScalar() IsNot Nothing Then
                    MessageBox.Show("USER NAME ALREADY EXISTS..!!", "USER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                    Exit Sub
                End If
                ' The command keeps its @username parameter, so only the other two are added.
                Cmd.CommandText = "INSERT INTO usermast (username, pass, usertype) VALUES (@username, @pass, @usertype)"
                Cmd.Parameters.AddWithValue("@pass", EncodePass(TextEdit2.Text))
                Cmd.Parameters.AddWithValue("@usertype", ComboBoxEdit1.Text)
                Cmd.ExecuteNonQuery()
            End Using
            MsgBox("Saved Successfully..!!")
            ' The form closes only after the insert has run.
            Me.Dispose()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
