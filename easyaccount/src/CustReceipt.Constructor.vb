' A DevExpress form whose constructor runs the designer setup and whose Dispose frees designer
' components before the base form cleanup.
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows 窗体设计器所必需的

    Dim HCustomerID As Integer = 0
    Dim ReceiptID As Integer = 0
    Dim PStr As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit dispose, not when disposing is False, and the
        ' Nothing check covers a form with no components list.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
