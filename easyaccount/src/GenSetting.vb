' Edits the set of program options kept in genoptions. Loading copies the first row returned into
' the form's text boxes and check boxes. Saving checks the RModify right and requires a stock
' connection when single stock is ticked. It then writes every field back and closes the form,
' while the other button closes the form without writing anything.
Imports System.Data.SqlClient

''' <summary>
''' The program-wide options in genoptions: the SQL login and stock connection that
''' SqlUPSettings reads, the back-up folder and the calculator.
''' </summary>
Public Class GenSetting

    Private Sub GenSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT username, password, stkconstr, backuppath, calcpath, issinglestock, minglecompstock FROM genoptions", Con)
            Using Dr As SqlDataReader = Cmd.ExecuteReader()
                ' If genoptions has no rows, the fields keep their designer values.
                If Dr.Read() Then
                    TextEdit1.Text = Dr("username")
                    TextEdit2.Text = Dr("password")
                    TextEdit3.Text = Dr("stkconstr")
                    ' Appending an empty string turns a null back-up path into empty text.
                    TextEdit4.Text = Dr("backuppath") & ""
                    TextEdit5.Text = Dr("calcpath")
                    CheckEdit1.Checked = CBool(Dr("issinglestock"))
                    CheckEdit2.Checked = CBool(Dr("minglecompstock"))
                End If
            End Using
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Single stock mode requires a stock connection, and text made only of spaces counts as
        ' empty after Trim.
        If CheckEdit1.Checked And Trim(TextEdit3.Text) = "" Then
            MessageBox.Show("Please Type STOCK CONNECTION for the Single Stock System..!!", "STOCK CONNECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit3.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The UPDATE has no WHERE clause, so it sets every row of genoptions to these values.
            ' Nothing here inserts a row, so a missing row stays missing.
            Dim Cmd As New SqlCommand("UPDATE genoptions SET username=@username, password=@password, stkconstr=@stkconstr, backuppath=@backuppath, calcpath=@calcpath, issinglestock=@issinglestock, minglecompstock=@minglecompstock", Con)
            Cmd.Parameters.AddWithValue("@username", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@password", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@stkconstr", Trim(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@backuppath", Trim(TextEdit4.Text))
            Cmd.Parameters.AddWithValue("@calcpath", Trim(TextEdit5.Text))
            ' Check box states go in as Boolean parameters, matching how CBool reads them on load.
            Cmd.Parameters.AddWithValue("@issinglestock", CheckEdit1.Checked)
            Cmd.Parameters.AddWithValue("@minglecompstock", CheckEdit2.Checked)
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Saved Successfully..!!")
        ' Disposing closes the form once the save has gone through.
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
