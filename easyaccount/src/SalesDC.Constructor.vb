Imports CrystalDecisions.Shared
Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private CustDisPer As Decimal = 0
    Private UseSalesDescFrPurchase As Boolean = False
    Private SalesPrintFormat As String = ""
    Private PStr As String = ""
    Private UpdatePrice As Boolean = False
    Private DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release components only when called from Dispose(), not a finalizer; components stays
        ' Nothing if the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form frees its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
