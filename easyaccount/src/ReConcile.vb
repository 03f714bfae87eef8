''' <summary>
''' Filters dialog keys: Tab is swallowed, Escape asks to confirm before disposing the form and
''' calling FlushMemory, and other keys reach the base handler.
''' </summary>
Public Class ReConcile

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim result As MsgBoxResult
        If keyData = Keys.Tab Then
            ' The base handler then receives Keys.None, so Tab never moves focus between controls.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            result = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose()
                Call FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

End Class
