' Sets up and tears down the leave application form. On Load, LoadSettings resets the form's state
' fields, bounds the date pickers to the company period dates, loads leave types and the next
' leave number, and fills the employee table adapter. The employee search box refills that dataset
' by name each time it gains focus. The Escape confirmation, the toolbar button, the menu item and
' FormClosing each dispose the form and call MemoryManagement.FlushMemory. Timer1 makes the status
' warning blink.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Empties the employee combo and both dependent combos, then refills ComboBoxEdit3 with active
    ''' employees sorted by name. Each item is a LedList holding the name and the integer id.
    ''' </summary>
    Private Function LoadEmployees()
        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit4.Properties.Items.Clear()
        ComboBoxEdit4.Text = ""
        ComboBoxEdit6.Properties.Items.Clear()
        ComboBoxEdit6.Text = ""

        Const cryst = "SELECT empname, empid FROM empmaster WHERE active='True' ORDER BY empname"
        Dim mysrcncn As String
        mysrcncn = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConnection1 As New SqlConnection(mysrcncn)
            SqlConnection1.Open()

            Dim myReader As SqlDataReader
            Dim myCommand As New SqlCommand(cryst, SqlConnection1)
            ' CloseConnection makes closing the reader also close the connection.
            myReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader

                ' If no active employees exist, the combo is left empty.
                If .HasRows = True Then
                    While .Read
                        ComboBoxEdit3.Properties.Items.Add(New LedList(.Item("empname"), CInt(.Item("empid"))))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Each tick flips the label's visibility, so the text blinks while Timer1 is enabled.
    ''' LoadSettings turns the timer on when no leave types are found.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Tab is turned into Keys.None before the base handling runs, so it does not move focus.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        Else
            ' Escape closes the form only when the user answers Yes. The base handling still runs
            ' whether the answer is Yes or No.
            If keyData = Keys.Escape Then
                Dim Answer As MsgBoxResult
                Answer = CType(XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
                If Answer = MsgBoxResult.Yes Then
                    Me.Dispose()
                    MemoryManagement.FlushMemory()
                End If
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub LeaveAppL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub LeaveAppL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadSettings()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub LoadSettings()
        DataLoad = False
        EmpID = 0
        modkey = 1
        LeaveApplicationID = 0
        LeaveTypeFound = False
        TempEmpID = 0
        DateEdit1.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit1.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit3.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit3.Properties.MinValue = CompSetModule.CSFromDate
        ' DateEdit2 only gets a lower bound, so unlike the other two date pickers it can go past
        ' the period's end date.
        DateEdit2.Properties.MinValue = CompSetModule.CSFromDate
        ' Missing leave types do not stop the load. The form carries on with a blinking status
        ' label and a message box.
        If LoadLeaveTypes() = False Then
            Me.ToolStripStatusLabel1.Text = "LEAVE TYPES NOT FOUND..!!"
            Me.Timer1.Enabled = True
            XtraMessageBox.Show("LEAVE TYPES NOT FOUND..!!", "LEAVE TYPES NOT FOUND..?!", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        LabelControl5.Text = NextLeaveNo()
        ' The adapter's connection string comes from the same config key that LoadEmployees uses.
        TAEmpMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAEmpMaster.FillEmpName(Me.easyaccountDataSet.EmpMaster)
        Me.DateEdit1.Focus()


    End Sub


    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        ' Blank text reloads every name, otherwise the list is filtered by a name-like match on
        ' the text. A failure is shown in a message box and not rethrown.
        If Trim(TextEdit3.Text) = "" Then
            Try
                TAEmpMaster.FillEmpName(Me.easyaccountDataSet.EmpMaster)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAEmpMaster.FillByEmpNameLike(Me.easyaccountDataSet.EmpMaster, TextEdit3.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for that character
        ' and the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub


End Class
