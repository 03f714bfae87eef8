' Enforces complaint-text entry and recalls earlier calls on the call register form. Enter or Tab
' on a blank memo shows a status message and a message box and keeps focus there, while validation
' stops focus leaving it. A call number picked in the second combo, or taken from the current grid
' row on Enter or Tab, goes to LoadExData. LoadCallType fills the first combo with each distinct
' call type, then adds one fixed entry.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class CallRegister
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub MemoEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MemoEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(MemoEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER COMPLAINT DETAILS..!!"
                ' Timer1 is switched on with the warning, then switched off and the status label
                ' hidden once text is present.
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type CUSTOMER COMPLAINT DETAILS..!!", "COMPLAINT DETAILS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MemoEdit1.Focus()
            Else
                TextEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    Private Sub MemoEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MemoEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that character and
        ' the current memo text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, MemoEdit1.Text)
    End Sub

    Private Sub MemoEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MemoEdit1.Validating
        ' Trim makes whitespace-only text count as empty.
        If Trim(MemoEdit1.Text) = "" Then e.Cancel = True : MemoEdit1.Focus()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit2.Text, SelRefno) Then LoadExData(SelRefno)
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid from also acting on Enter or Tab.
            e.Handled = True
            With DataGridView3
                ' CInt throws if the callnocol cell is empty or not numeric.
                If .CurrentRow IsNot Nothing Then LoadExData(CInt(.Item("callnocol", .CurrentRow.Index).Value))
            End With
            GroupControl7.Visible = False
        End If
    End Sub
    Private Sub LoadCallType()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim dr1 As SqlDataReader
            Dim cmd1 As New SqlCommand("SELECT calltype FROM callmain GROUP BY calltype", con)
            dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            With dr1
                If .HasRows = True Then
                    While .Read
                        ComboBoxEdit1.Properties.Items.Add(.Item("calltype"))
                    End While
                End If
                ' Added after the read loop, so this entry is last and present even when callmain
                ' has no rows.
                ComboBoxEdit1.Properties.Items.Add("Warrenty Without Charge")
            End With
        End Using
    End Sub
End Class
