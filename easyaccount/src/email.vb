''' <summary>
''' Sends the customer's feedback by mail, through the SMTP server (or pickup folder) that the
''' program's configuration names.
''' </summary>
Public Class email

    Private Sub email_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextEdit3.Text = "Feedback - " & MyCompanyName
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Trim(TextEdit1.Text) = "" Or Trim(TextEdit2.Text) = "" Or Trim(TextBox1.Text) = "" Then
            MessageBox.Show("Please Type E-MAIL ADDRESSES and MESSAGE..!!", "FEEDBACK..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Using Mail As New System.Net.Mail.MailMessage(Trim(TextEdit2.Text), Trim(TextEdit1.Text), TextEdit3.Text, TextBox1.Text)
                Dim Client As New System.Net.Mail.SmtpClient
                ' The server or pickup folder of the configuration's mailSettings, set here as well
                ' because Mono's SmtpClient does not read them itself.
                Dim Smtp = CType(System.Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), System.Net.Configuration.SmtpSection)
                If Smtp IsNot Nothing Then
                    Client.DeliveryMethod = Smtp.DeliveryMethod
                    Client.PickupDirectoryLocation = Smtp.SpecifiedPickupDirectory.PickupDirectoryLocation
                    If Smtp.Network.Host <> "" Then Client.Host = Smtp.Network.Host
                    Client.Port = Smtp.Network.Port
                End If
                Client.Send(Mail)
            End Using
            MsgBox("Feedback Sent..!!")
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
