''' <summary>
''' A form whose ProcessDialogKey swallows Tab by passing Keys.None to the base handler and, on
''' Escape, disposes itself and calls MemoryManagement.FlushMemory before base processing.
''' </summary>
Public Class CalcCapGain

    Private Sub CalcCapGain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

End Class
