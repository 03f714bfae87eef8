' XtraForm whose dialog-key handling keeps Tab from moving focus and closes the form on Escape by
' disposing it, then calling MemoryManagement.FlushMemory.
Partial Public Class CalcFBT
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CalcFBT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                ' Handing Keys.None to the base handler means Tab never moves focus between
                ' controls.
                keyData = Keys.None
                Exit Select
            Case Keys.Escape
                ' Disposing comes before the flush call.
                Me.Dispose()
                MemoryManagement.FlushMemory()
            Case Else
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
