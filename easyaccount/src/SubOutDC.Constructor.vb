Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim PartyGridIDX As Byte = 0, UseSalesDescFrPurchase As Boolean = False
    Dim AllItemGridIDX As Byte = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, and stay Nothing when the
        ' designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the form's own resources are freed.
        MyBase.Dispose(disposing)
    End Sub

End Class
