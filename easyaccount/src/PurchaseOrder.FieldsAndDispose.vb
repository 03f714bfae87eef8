Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private LoadingExData As Boolean = False
    Private UsePurItemDesc As Boolean = False
    Private SupDisPer As Decimal = Decimal.Zero
    Private DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; from the finalizer, disposing is
        ' False and managed objects may be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs on both paths.
        MyBase.Dispose(disposing)
    End Sub
End Class
