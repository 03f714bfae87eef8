' Handles keyboard entry of salary TDS slabs into TDSSalaryListDataGridView and saves them with
' the payee's surcharge and cess rates. Enter or Tab in each TextEdit checks the value, formats it
' to two decimals and moves forward: TextEdit5 to grid column 1, TextEdit6 to column 2, then
' TextEdit7, TextEdit8 and TextEdit9, and finally SimpleButton1 with GroupControl3 shown. Each
' refusal sets the same four things: ToolStripStatusLabel1 text, Timer1, a DxErrorProvider1 error
' and a message box. Each acceptance disables Timer1, hides the label and clears the errors, so
' those controls are state shared by every handler. The Validating handlers repeat the checks so
' focus cannot leave a bad field. SimpleButton1 writes the payee row and one row per slab in a
' single transaction, inserting when TDSPayeeID is zero and replacing otherwise.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class TDSSalary
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles Enter or Tab in TextEdit5. The branches are checked in order: empty, negative, first
    ''' row, zero, and then any other value. Ending slab entry means removing the current row and
    ''' jumping to TextEdit7, which happens on an empty value or a confirmed zero on any row after
    ''' the first.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit5.Text) = "" Then
                ' The first row is never removed, so an empty value there just keeps focus in the
                ' field.
                If TDSSalaryListDataGridView.CurrentRow.Index = 0 Then
                    TextEdit5.Focus()
                    Exit Sub
                Else
                    ' Removing the current grid row ends slab entry. Setting CurrentCell to
                    ' Nothing afterwards leaves no cell selected while the rate fields are filled
                    ' in.
                    TDSSalaryListDataGridView.Rows.Remove(TDSSalaryListDataGridView.CurrentRow)
                    TextEdit7.Focus()
                    TDSSalaryListDataGridView.CurrentCell = Nothing
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DxErrorProvider1.ClearErrors()
                End If
            ElseIf (CDec(TextEdit5.Text) < 0) Then
                ToolStripStatusLabel1.Text = "Please Type SALARY FROM AMOUNT For TDS Deduction..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit5, "Please Type SALARY FROM AMOUNT For TDS Deduction..!!", ErrorType.Information)
                MessageBox.Show("Please Type SALARY FROM AMOUNT For TDS Deduction..!!", "SALARY FROM..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            ElseIf (TDSSalaryListDataGridView.CurrentRow.Index = 0) Then
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(1, TDSSalaryListDataGridView.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            ElseIf (CDec(TextEdit5.Text) = 0) Then
                Dim result As DialogResult
                result = MessageBox.Show("Are You Finish " & Trim(TextEdit4.Text) & " Payee Salary Details..??", "Finish..??", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If (result = DialogResult.Yes) Then
                    TDSSalaryListDataGridView.Rows.Remove(TDSSalaryListDataGridView.CurrentRow)
                    TextEdit7.Focus()
                    TDSSalaryListDataGridView.CurrentCell = Nothing
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DxErrorProvider1.ClearErrors()
                Else
                    ToolStripStatusLabel1.Text = "Please Type SALARY FROM AMOUNT For TDS Deduction..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit5, "Please Type SALARY FROM AMOUNT For TDS Deduction..!!", ErrorType.Information)
                    MessageBox.Show("Please Type SALARY FROM AMOUNT For TDS Deduction..!!", "SALARY FROM..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit5.Focus()
                End If
            Else
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                ' The index is at least 1 here, so a previous row exists. The value must exceed
                ' column 1 of that row: if the previous row holds 250,000.00, typing 250000 is
                ' refused and 250001 passes.
                If TDSSalaryListDataGridView.RowCount > 1 Then
                    If CDec(TextEdit5.Text) <= TDSSalaryListDataGridView.Item(1, TDSSalaryListDataGridView.CurrentRow.Index - 1).Value Then
                        ToolStripStatusLabel1.Text = "Please Type SALARY FROM AMOUNT Must be Greater than PREVIOUS ROW Amount..!!"
                        Timer1.Enabled = True
                        DxErrorProvider1.SetError(TextEdit5, "Please Type SALARY FROM AMOUNT Must be Greater than PREVIOUS ROW Amount..!!", ErrorType.Information)
                        MessageBox.Show("Please Type SALARY FROM AMOUNT Must be Greater than PREVIOUS ROW Amount..!!", "SALARY FROM..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextEdit5.Focus()
                        Exit Sub
                    End If
                End If
                ' Moves the current cell to column 1 of the same row, which carries entry on to
                ' the next field of the slab.
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(1, TDSSalaryListDataGridView.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the KeyDown checks. An empty box and negatives are refused on every row, and
    ''' zero is refused on every row except the first. Cancelling the event keeps focus in the field.
    ''' </summary>
    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        ' Val reads only the leading number and gives 0 for text it cannot read, so on the first
        ' row such text passes this check.
        If Trim(TextEdit5.Text) = "" Or Val(TextEdit5.Text) < 0 Then
            e.Cancel = True
            TextEdit5.Focus()
        ElseIf TDSSalaryListDataGridView.CurrentRow.Index > 0 Then
            If Val(TextEdit5.Text) = 0 Then
                e.Cancel = True
                TextEdit5.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles Enter or Tab in TextEdit6. An empty box becomes "0" and keeps focus, so a second
    ''' Enter reaches the zero-or-negative message.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit6.Text) = "" Then
                TextEdit6.Text = 0
                TextEdit6.Focus()
            ElseIf (CDec(TextEdit6.Text) <= 0) Then
                ToolStripStatusLabel1.Text = "Please Type SALARY TO For TDS Deduction..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit6, "Please Type SALARY TO AMOUNT For TDS Deduction..!!", ErrorType.Information)
                MessageBox.Show("Please Type SALARY TO AMOUNT For TDS Deduction..!!", "SALARY TO..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            ElseIf (CDec(TextEdit6.Text) <= TDSSalaryListDataGridView.Item(0, TDSSalaryListDataGridView.CurrentRow.Index).Value) Then
                ToolStripStatusLabel1.Text = "SALARY TO Amount Must be Greater than SALARY FROM Amount..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit6, "SALARY TO Amount Must be Greater than SALARY FROM Amount..!!", ErrorType.Information)
                MessageBox.Show("SALARY TO Amount Must be Greater than SALARY FROM Amount..!!", "SALARY TO..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
                Exit Sub
            Else
                TextEdit6.Text = FormatNumber(TextEdit6.Text, 2)
                ' On success the current cell moves to column 2 of the same row.
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(2, TDSSalaryListDataGridView.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because Val of an empty box is 0, the first test also refuses empty text. Only positive
    ''' values reach the CDec comparison with column 0.
    ''' </summary>
    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Val(TextEdit6.Text) <= 0 Then
            e.Cancel = True
            TextEdit6.Focus()
        ElseIf CDec(TextEdit6.Text) <= TDSSalaryListDataGridView.Item(0, TDSSalaryListDataGridView.CurrentRow.Index).Value Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Surcharge percent. An empty box becomes "0" and keeps focus, and a second Enter accepts that
    ''' 0, because only negatives are refused. Success passes focus to TextEdit8.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit7.Text) = "" Then
                TextEdit7.Text = 0
                TextEdit7.Focus()
            ElseIf (CDec(TextEdit7.Text) < 0) Then
                ToolStripStatusLabel1.Text = "Please Type SURCHARGE %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit7, "Please Type SURCHARGE %..!!", ErrorType.Information)
                MessageBox.Show("Please Type SURCHARGE %..!!", "SURCHARGE %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit7.Focus()
            Else
                TextEdit7.Text = FormatNumber(TextEdit7.Text, 2)
                TextEdit8.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only negatives are refused here, matching KeyDown, so 0 may leave the field.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Val(TextEdit7.Text) < 0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Educational cess percent. It follows the same rules as TextEdit7 and passes focus to
    ''' TextEdit9 on success.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit8.Text) = "" Then
                TextEdit8.Text = 0
                TextEdit8.Focus()
            ElseIf (CDec(TextEdit8.Text) < 0) Then
                ToolStripStatusLabel1.Text = "Please Type EDUCATIONAL CESS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit8, "Please Type EDUCATIONAL CESS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type EDUCATIONAL CESS %..!!", "EDUCATIONAL CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit8.Focus()
            Else
                TextEdit8.Text = FormatNumber(TextEdit8.Text, 2)
                TextEdit9.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    Private Sub TextEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit8.Validating
        If Val(TextEdit8.Text) < 0 Then
            e.Cancel = True
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' SHE cess percent is the last field. Success reveals GroupControl3 and focuses SimpleButton1,
    ''' so the next Enter saves.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit9.Text) = "" Then
                TextEdit9.Text = 0
                TextEdit9.Focus()
            ElseIf (CDec(TextEdit9.Text) < 0) Then
                ToolStripStatusLabel1.Text = "Please Type SHE CESS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit9, "Please Type SHE CESS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type SHE CESS %..!!", "SHE CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Focus()
            Else
                TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
                GroupControl3.Visible = True
                SimpleButton1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    Private Sub TextEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit9.Validating
        If Val(TextEdit9.Text) < 0 Then
            e.Cancel = True
            TextEdit9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves the payee and its slabs. On Error GoTo sends any failure after this point to
    ''' ErrHandler. The connection string comes from the MyConnectionString app setting.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo ErrHandler
        Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim Sqlconn As System.Data.SqlClient.SqlConnection = New SqlConnection(ConStr)
        Sqlconn.Open()
        Dim sqlcmd As SqlClient.SqlCommand = New SqlCommand
        sqlcmd.Connection = Sqlconn
        Dim trans As SqlClient.SqlTransaction
        ' Every command runs inside this transaction. Nothing is kept unless the Commit below is
        ' reached, so a failure partway through leaves the database as it was.
        trans = Sqlconn.BeginTransaction
        sqlcmd.Transaction = trans

        ' i is a Byte, so it holds 0 to 255. A grid with more rows overflows inside the loop,
        ' which sends control to ErrHandler and rolls back.
        Dim i As Byte

        ' Both parameters are bound once to the single command and reused by each CommandText set
        ' below that names them.
        sqlcmd.Parameters.AddWithValue("@payeecat", Trim(TextEdit4.Text))
        sqlcmd.Parameters.AddWithValue("@tdscat", Trim(TextEdit1.Text))

        ' TDSPayeeID is an Integer, so comparing it with Nothing is comparing it with 0. A zero id
        ' (a payee not yet stored) takes the insert path and needs the RSave right. Any other value
        ' takes the update path and needs RModify.
        If TDSPayeeID = Nothing Then
            ' The right is checked before any write. On refusal the empty transaction is rolled
            ' back and the connection disposed before leaving.
            If Not (GeneralSetting.HaveRight(Me.Name, "RSave")) Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                Sqlconn.Dispose()
                Exit Sub
            End If

            ' Inserts the payee row with zero threshold, limit and tds and the salary flag 'True'.
            ' OUTPUT INSERTED.PayeeID makes ExecuteScalar return the new id.
            sqlcmd.CommandText = "INSERT INTO [dbo].[tdspayeelist] ([tdsid], [payeecat], [thresholdlimitfrom], [limitto], [tds], [surcharge], [educess], [shecess], [tdscat], [salary]) OUTPUT INSERTED.PayeeID VALUES (" & TaxDedID & ", @payeecat, '" & 0 & "', '" & 0 & "', '" & 0 & "', " & CDec(TextEdit7.Text) & ", " & CDec(TextEdit8.Text) & ", " & CDec(TextEdit9.Text) & ", @tdscat, '" & "True" & "');"
            ' Storing the new id gives the slab rows their payeeid, and it sends later saves down
            ' the update path.
            TDSPayeeID = sqlcmd.ExecuteScalar

            For i = 0 To TDSSalaryListDataGridView.RowCount - 1
                With TDSSalaryListDataGridView
                    ' Grid columns 0 to 3 map to fromsalary, tosalary, fixamount and tds, and slno
                    ' is the grid row index. A grid of three rows gives slno 0, 1 and 2.
                    sqlcmd.CommandText = "INSERT INTO [dbo].[tdssalarylist] ([tdsid], [payeeid], [payeecat], [fromsalary], [tosalary], [fixamount], [tds], [slno]) VALUES(" & TaxDedID & ", " & TDSPayeeID & ", @payeecat, " & CDec(.Item(0, i).Value) & ", " & CDec(.Item(1, i).Value) & ", " & CDec(.Item(2, i).Value) & ", " & CDec(.Item(3, i).Value) & ", " & i & ");"
                    sqlcmd.ExecuteNonQuery()
                End With
            Next
        Else
            ' Modifying an existing payee needs the RModify right, checked before any write as in
            ' the insert path.
            If Not (GeneralSetting.HaveRight(Me.Name, "RModify")) Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                Sqlconn.Dispose()
                Exit Sub
            End If

            ' Only the three rate columns are changed. The payee row is matched by tdsid, payeeid
            ' and the salary flag 'True'.
            sqlcmd.CommandText = "UPDATE tdspayeelist SET surcharge=" & CDec(TextEdit7.Text) & ", educess=" & CDec(TextEdit8.Text) & ", shecess=" & CDec(TextEdit9.Text) & " WHERE tdsid=" & TaxDedID & " and payeeid=" & TDSPayeeID & " and salary='True'"
            sqlcmd.ExecuteNonQuery()
            sqlcmd.CommandText = "UPDATE tdspayeelist SET surcharge=" & CDec(TextEdit7.Text) & ", educess=" & CDec(TextEdit8.Text) & ", shecess=" & CDec(TextEdit9.Text) & " WHERE tdsid=" & TaxDedID & " and payeeid=" & TDSPayeeID & " and salary='True'"
            sqlcmd.ExecuteNonQuery()

            ' The stored slabs for this payee and category are deleted and then re-inserted from
            ' the grid, so the grid becomes the complete set. Rows removed in the grid disappear,
            ' and the transaction restores the old set if a re-insert fails.
            sqlcmd.CommandText = "DELETE FROM tdssalarylist WHERE tdsid=" & TaxDedID & " and payeeid=" & TDSPayeeID & " and payeecat=@payeecat"
            sqlcmd.ExecuteNonQuery()

            For i = 0 To TDSSalaryListDataGridView.RowCount - 1
                With TDSSalaryListDataGridView
                    sqlcmd.CommandText = "INSERT INTO [dbo].[tdssalarylist] ([tdsid], [payeeid], [payeecat], [fromsalary], [tosalary], [fixamount], [tds], [slno]) VALUES(" & TaxDedID & ", " & TDSPayeeID & ", @payeecat, " & CDec(.Item(0, i).Value) & ", " & CDec(.Item(1, i).Value) & ", " & CDec(.Item(2, i).Value) & ", " & CDec(.Item(3, i).Value) & ", " & i & ");"
                    sqlcmd.ExecuteNonQuery()
                End With
            Next
        End If

        ' Commit is reached only after every insert or update has succeeded.
        trans.Commit()

        MsgBox("Saved Successfully..!!")

        ' Clearing trans after the commit means a failure in the later steps skips the Rollback in
        ' ErrHandler, since the transaction is already complete.
        trans = Nothing
        sqlcmd = Nothing
        Sqlconn.Close()
        Sqlconn.Dispose()

        ' Runs ToolStripButton1's click handler once the save has finished.
        ToolStripButton1.PerformClick()
        Exit Sub

ErrHandler:
        ' trans is Nothing when the failure came before BeginTransaction or after the commit. In
        ' both cases no rollback is attempted.
        If trans IsNot Nothing Then trans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Cancels the save prompt. It hides GroupControl3 and returns focus to TextEdit4 without
    ''' writing anything.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit4.Focus()
        GroupControl3.Visible = False
    End Sub

End Class
