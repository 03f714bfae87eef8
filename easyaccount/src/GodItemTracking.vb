' Partial half of a DevExpress form that holds grid column fields and several private item and
' godown values, builds its controls through InitializeComponent in the constructor, and releases
' its components container on disposal.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BillRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScreenCol As System.Windows.Forms.DataGridViewTextBoxColumn

    Private ItemID As Integer
    Private IMainUnit, IInnerUnit As String
    Private IUnitNos As Integer
    Private IUnitType As String
    Private IDecimal As Byte = 0
    Private IUnit As String
    Private LoadFrom As Boolean = False

    Private UseSalesDescFrPurchase As Boolean = False

    Dim GodownID As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is freed only on an explicit dispose and only if it was created; the
        ' finalizer path skips managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
