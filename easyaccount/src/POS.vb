' Retail point-of-sale form that swallows Tab and asks for confirmation before closing on Escape.
Imports easygen
Imports System.Data.SqlClient
Public Class POS
    ''' <summary>
    ''' Tab is turned into Keys.None so the base handler does not move focus. Escape closes the form
    ''' and releases memory only after a Yes answer.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim res As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' This sets the window title through FText and turns on skinned form borders.
    ''' </summary>
    Private Sub POS_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = FText("Retail POS (Point Of Sale)")
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
End Class
