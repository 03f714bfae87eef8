' Runs a two-step login form: pressing Enter or Tab in the user name box checks that the name
' exists in usermast, then the same keys in the password box encode the password and look up the
' matching user name and pass pair. A successful match copies the user's name, id and type into
' GeneralSetting, saves them under a registry key, disposes the form and shows the name in Main's
' status bar. Tab is swallowed at dialog level so both key handlers receive it, and Escape ends
' the program.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class Login
    ''' <summary>
    ''' Set to True once the typed user name is found in usermast.
    ''' </summary>
    Dim RightUserName As Boolean = False
    Dim RightPassword As Boolean = False
    
    ''' <summary>
    ''' Builds the base-2 digits of a character's code by collecting remainders of repeated division
    ''' by 2, least significant first, then reversing them; for 'A' (65) the remainders give
    ''' "1000001" read backwards. A character with code 0 yields an empty string because the loop
    ''' never runs.
    ''' </summary>
    Private Function CBin(ByVal Ch As Char) As String
        Dim I As Integer
        Dim St As String
        Dim Na As String
        Dim N As Integer

        I = Convert.ToInt32(Ch)
        N = 0
        St = ""

        Do While (I > 0)
            N = I Mod 2
            St = St & N.ToString
            I = I \ 2
        Loop

        Dim chrArray As Char() = St.ToCharArray
        Array.Reverse(chrArray)
        Na = New String(chrArray)
        Return Na
    End Function
    ''' <summary>
    ''' Enter or Tab with a blank user name only shows an information marker; otherwise the name is
    ''' looked up and focus moves to the password box only if a row exists.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If (Trim(TextEdit1.Text) = "") Then
                DxErrorProvider1.SetError(TextEdit1, "Please Type USERNAME..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                TextEdit1.Focus()
            Else
                Try
                    Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                    Using sqlConnection As New SqlConnection(ConnectionString)
                    sqlConnection.Open()

                    Using sqlCommand As New SqlCommand("SELECT * FROM usermast WHERE username=@username", sqlConnection)
                    ' The trimmed name is bound as a parameter, so the same trimmed value is later
                    ' reused in the password query.
                    sqlCommand.Parameters.AddWithValue("@username", Trim(TextEdit1.Text))
                    Dim sqlReader As SqlDataReader

                    sqlReader = sqlCommand.ExecuteReader()

                    If sqlReader.HasRows = True Then
                        RightUserName = True
                        TextEdit2.Focus()
                        DxErrorProvider1.ClearErrors()
                    Else
                        MessageBox.Show("USER NAME NOT FOUND...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        TextEdit1.Focus()

                    End If
                    End Using
                    End Using
                Catch ep As Exception
                    MsgBox(Err.Description & " - " & Err.Number)
                    MessageBox.Show("NO USER NAME FOUND...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The password is checked together with the user name from the first box, so a name typed but
    ''' never confirmed there is still used in the query.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        Dim I As Byte
        Dim text As String = ""
        Dim newset As String = ""
        
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If (Trim(TextEdit2.Text) = "") Then
                DxErrorProvider1.SetError(TextEdit2, "Please Type PASSWORD..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                TextEdit2.Focus()
            Else
                Try
                    For I = 1 To Len(Trim(TextEdit2.Text))
                        text = Microsoft.VisualBasic.Left(Trim(TextEdit2.Text), I)
                        ' Adds the character's 1-based position to its code, so the same letter
                        ' encodes differently at different places; the sum becomes decimal text
                        ' and CChar passes its first character to CBin.
                        text = Asc(Microsoft.VisualBasic.Right(text, 1)) + I
                        text = CBin(CChar(text))
                        newset = newset + text
                    Next I

                    Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                    Using sqlConnection As New SqlConnection(ConnectionString)
                    sqlConnection.Open()

                    Using sqlCommand As New SqlCommand("SELECT * FROM usermast WHERE username=@username and pass=@pass", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@username", Trim(TextEdit1.Text))
                    ' The concatenated binary strings must match the pass column exactly for a row
                    ' to be returned.
                    sqlCommand.Parameters.AddWithValue("@pass", newset)
                    Dim sqlReader As SqlDataReader

                    sqlReader = sqlCommand.ExecuteReader()

                    If sqlReader.HasRows = True Then
                        ' Read moves to the first matching row so userid and usertype can be taken
                        ' from it.
                        sqlReader.Read()
                        DxErrorProvider1.ClearErrors()

                        GeneralSetting.MyUserName = Trim(TextEdit1.Text)
                        GeneralSetting.MyUserID = sqlReader("userid")
                        GeneralSetting.MyUserGrp = sqlReader("usertype")

                        ' All three values go under the same HKEY_CURRENT_USER key, one value name
                        ' each, with the id stored as text.
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\easyaccounts\easyaccounts", "myusername", GeneralSetting.MyUserName)
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\easyaccounts\easyaccounts", "myuserid", CStr(GeneralSetting.MyUserID))
                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\easyaccounts\easyaccounts", "myusergrp", GeneralSetting.MyUserGrp)

                        Me.Dispose()

                        Main.ToolStripStatusLabel1.Text = "User Name : " & GeneralSetting.MyUserName
                    Else
                        MsgBox(Err.Description & " - " & Err.Number)
                        MessageBox.Show("NO USER NAME FOUND...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End If
                    End Using
                    End Using
                Catch ep As Exception
                    TextEdit2.Focus()
                    MsgBox(Err.Description & " - " & Err.Number)
                    MessageBox.Show("NO USER NAME FOUND...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replacing Tab with Keys.None stops the form from moving focus, so the KeyDown handlers see
    ''' Tab as a confirm key; Escape ends the whole application rather than just closing this form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If ((keyData = Keys.Tab)) Then
            keyData = Keys.None
        ElseIf ((keyData = Keys.Escape)) Then
            End
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Drops the apostrophe (character code 39) typed into the user name box.
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If
    End Sub
End Class
