''' <summary>
''' Intercepts dialog keys for this form: Tab is swallowed, and Escape asks for confirmation before
''' the form is disposed and memory is flushed.
''' </summary>
Public Class SubItemReturn

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If (keyData = Keys.Tab) Then
            ' Tab is replaced with None before reaching the base handler, so focus does not move
            ' between controls.
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            Dim res As MsgBoxResult

            res = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (res = MsgBoxResult.Yes) Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
