' Loads an existing company into the company form, or starts a new one, when Enter or Tab is
' pressed in the name field. It keeps focus moving through the fields in a fixed order. A found
' record fills every field and sets modkey to 2; an unknown name sets modkey to 1; the toolbar
' reset rebuilds the form and sets modkey to 0. Timer1 and ToolStripStatusLabel1 work as a pair:
' handlers that find a blank required field start the timer so the message blinks, and handlers
' that accept input stop it.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class comp
    Inherits System.Windows.Forms.Form

    Private Sub comp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank or whitespace-only name keeps focus here and shows the error mark, the
            ' blinking status text and a message box.
            If (Trim(TextEdit1.Text) = "") Then
                ErrorProvider1.SetError(TextEdit1, "Please Type/Select Company Name..!!") : ToolStripStatusLabel1.Text = "Please Type/Select Company Name..!!" : Timer1.Enabled = True
                MessageBox.Show("Please Type/Select Company Name..!!", "ERROR...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                Try
                    Dim mydb As SqlClient.SqlConnection
                    Dim patConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    mydb = New SqlClient.SqlConnection(patConnectionString)
                    Dim mydataread As SqlClient.SqlDataReader
                    Dim mysqlcms As SqlClient.SqlCommand
                    mydb.Open()
                    ' The trimmed name is passed as a parameter. Only the first returned row is
                    ' read, so other rows with the same name are ignored.
                    mysqlcms = New SqlClient.SqlCommand("SELECT * FROM compmast WHERE compname=@compname", mydb)
                    mysqlcms.Parameters.AddWithValue("@compname", Trim(TextEdit1.Text))
                    mydataread = mysqlcms.ExecuteReader
                    If mydataread.HasRows = True Then
                        mydataread.Read()
                        ' The record's id is kept in MyCompanyID rather than in any control on
                        ' this form.
                        MyCompanyID = CInt(mydataread!compid)
                        TextEdit6.Text = mydataread!compshort
                        TextEdit2.Text = Trim(mydataread!street)
                        TextEdit3.Text = Trim(mydataread!area)
                        TextEdit4.Text = Trim(mydataread!place)
                        TextEdit5.Text = Trim(mydataread!pincode)
                        ComboBoxEdit6.Text = Trim(mydataread!state)
                        ComboBoxEdit7.Text = Trim(mydataread!country)
                        TextEdit8.Text = Trim(mydataread!phone)
                        TextEdit9.Text = Trim(mydataread!fax)
                        TextEdit10.Text = Trim(mydataread!mobile)
                        TextEdit11.Text = Trim(mydataread!web)
                        TextEdit20.Text = Trim(mydataread!email)
                        ' A stored date that CDate cannot parse throws. Control then goes to the
                        ' Catch block, and the fields filled before that point keep their new
                        ' values.
                        DateEdit1.DateTime = CDate(Trim(mydataread!finyearfrom))
                        DateEdit2.DateTime = CDate(Trim(mydataread!finyearto))
                        DateEdit3.DateTime = CDate(Trim(mydataread!booksbeginfrom))
                        CheckEdit1.Checked = CBool(mydataread!active)
                        CheckEdit3.Checked = CBool(mydataread!enablevat)
                        ComboBoxEdit1.Text = mydataread!vatcountry
                        ComboBoxEdit5.Text = mydataread!vatstate
                        TextEdit15.Text = Trim(mydataread!tin)
                        TextEdit21.Text = Trim(mydataread!cst)
                        TextEdit12.Text = Trim(mydataread!currencyname)
                        TextEdit18.Text = Trim(mydataread!currencysymbol)
                        TextEdit19.Text = Trim(mydataread!decsymbol)
                        CheckEdit2.Checked = CBool(mydataread!security)
                        ' The stored password goes into both the entry and the confirmation field,
                        ' so the match rules in TextEdit17_KeyDown and TextEdit17_Validating pass
                        ' without retyping.
                        TextEdit16.Text = Trim(mydataread!password)
                        TextEdit17.Text = Trim(mydataread!password)
                        TextEdit7.Text = Trim(mydataread!pan)
                        TextEdit13.Text = Trim(mydataread!tan)
                        ComboBoxEdit2.Text = mydataread!dateformat
                        ' Items are cleared because ComboBoxEdit3_GotFocus rebuilds them. The text
                        ' set below must equal the strings that ComboBoxEdit3_SelectedIndexChanged
                        ' maps back to a culture. A culture other than en-US or ta-IN leaves the
                        ' previous text.
                        ComboBoxEdit3.Properties.Items.Clear()
                        If mydataread!curculinfo = "en-US" Then
                            ComboBoxEdit3.Text = "999,999,999.00"
                        ElseIf mydataread!curculinfo = "ta-IN" Then
                            ComboBoxEdit3.Text = "99,99,99,999.00"
                        End If
                        ' Only 2 or 3 decimals have a sample format. Any other count leaves
                        ' ComboBoxEdit4 as it was.
                        If mydataread!noofdec = 2 Then
                            ComboBoxEdit4.Text = "0.00"
                        ElseIf mydataread!noofdec = 3 Then
                            ComboBoxEdit4.Text = "0.000"
                        End If
                        ' For a found company the name field is disabled, so the loaded record
                        ' cannot be switched to another name, and modkey becomes 2. A name with no
                        ' rows instead sets modkey to 1 and clears the blinking status text.
                        TextEdit6.Focus() : TextEdit1.Enabled = False : modkey = 2
                    Else : TextEdit6.Focus() : modkey = 1 : Timer1.Enabled = False : ToolStripStatusLabel1.Text = ""
                    End If
                    mydataread.Close() : mydb.Close()
                Catch ex As Exception
                    ' The raw error text and number are shown first, then a general message. The
                    ' form stays open.
                    MsgBox(Err.Description & " - " & Err.Number)
                    MessageBox.Show("UNABLE TO LOAD COMPANY INFORMATION...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form by disposing the components and every control, then rebuilding them with
    ''' InitializeComponent. Disposing a control removes it from Controls, so the loop always ends
    ''' once the collection is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        Me.Text = FText("Company Master")
        ' Setting modkey to 0 marks that no company is loaded and no new name has been accepted
        ' yet.
        Me.TextEdit1.Focus() : modkey = 0
        ' The year end follows the rule in DateEdit1_LostFocus: a start in June gives 31 March of
        ' the next year, and a start in February gives 31 March of the same year. The DateEdit3
        ' limits are not set here.
        DateEdit1.DateTime = Today : DateEdit3.DateTime = Today
        If Month(DateEdit1.DateTime) >= 4 Then
            DateEdit2.DateTime = New Date(Year(DateEdit1.DateTime) + 1, 3, 31)
        ElseIf Month(DateEdit1.DateTime) <= 3 Then
            DateEdit2.DateTime = New Date(Year(DateEdit1.DateTime), 3, 31)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, so the status text blinks for as long as Timer1 is
    ''' enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the name field even when the user clicks elsewhere, so
    ''' the blank check in KeyDown cannot be skipped with the mouse.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from TextEdit2 through TextEdit3, TextEdit4 and TextEdit5 to
    ''' ComboBoxEdit6. Only TextEdit4 blocks the move.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The place field is required. A blank entry keeps focus here with the same error
            ' mark, blinking status and message as the name field.
            If (Trim(TextEdit4.Text) = "") Then
                ErrorProvider1.SetError(TextEdit4, "Please Type/Select Company PLACE..!!") : ToolStripStatusLabel1.Text = "Please Type/Select Company PLACE..!!" : Timer1.Enabled = True
                MessageBox.Show("Please Type/Select Company PLACE..!!", "Company Place..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit4.Focus()
            Else
                Timer1.Enabled = False : ToolStripStatusLabel1.Text = "" : TextEdit5.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This matches the blank check in TextEdit4_KeyDown, so the place field cannot be left by a
    ''' mouse click while it is blank.
    ''' </summary>
    Private Sub TextEdit4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit4.Validating
        If Trim(TextEdit4.Text) = "" Then
            e.Cancel = True
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from TextEdit8 through TextEdit9, TextEdit10 and TextEdit11 to
    ''' TextEdit20. TextEdit20_KeyDown then moves on to DateEdit1.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit20.Focus()
        End If
    End Sub

End Class
