' A date-picker dialog that limits the editor to the CSFromDate to CSToDate range and starts it at
' CSLastDate. Enter or Tab writes the chosen date back to CSLastDate and disposes the form. Escape
' asks for confirmation and then disposes it without saving.
Imports DevExpress.XtraEditors
Partial Public Class ChDate

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Tab becomes None so the base handler does not move focus to the next control.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Cpresult As MsgBoxResult
            Cpresult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Cpresult = MsgBoxResult.Yes Then
                Me.Dispose()
                Call FlushMemory()
            End If
        Else
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ChDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub ChDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Date drops the time part, so both bounds are whole days.
        DateEdit1.Properties.MinValue = CDate(CSFromDate).Date
        DateEdit1.Properties.MaxValue = CDate(CSToDate).Date
        DateEdit1.DateTime = CSLastDate
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole text is selected, clear the selection so a keystroke does not replace the
        ' entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only this path stores the date; every other way of closing leaves CSLastDate
            ' unchanged.
            CSLastDate = DateEdit1.DateTime
            Me.Dispose()
            Call FlushMemory()
        End If
    End Sub
End Class
