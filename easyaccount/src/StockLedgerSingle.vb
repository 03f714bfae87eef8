' Holds the designer-generated part of a DevExpress XtraForm: it declares the grid column fields
' and per-item state fields, and disposes the form's component container. The constructor runs
' InitializeComponent before any other work.
Imports easyaccount.EasyaccountDataSetTableAdapters
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call (disposing True) and only if
        ' it was created; the finalizer path skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is always called last, after the container, whichever path ran.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these columns are declared WithEvents, Handles clauses can bind to each column's
    ''' events.
    ''' </summary>
    Friend WithEvents InQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pricecol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScreenCol As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim ItemID As Integer
    Dim IMainUnit As String
    Dim IInnerUnit As String
    Dim IUnitNos As Integer
    Dim IUnitType As String
    ''' <summary>
    ''' As a Byte, IDecimal holds 0 to 255 and starts at 0.
    ''' </summary>
    Dim IDecimal As Byte = 0
    Dim IUnit As String
    Dim LoadFrom As Boolean = False
    Dim UseSalesDescFrPurchase As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
