Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports Microsoft.Office

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NarrationCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryDirectlyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' DoWork handlers run on a thread-pool thread and must not touch the grid or other controls
    ''' directly. ProgressChanged and RunWorkerCompleted are raised back on the thread that started
    ''' the worker.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These initializers run during construction, after the base Form constructor and before
    ''' InitializeComponent. Each new DayBookView therefore starts with DataLoad True, the counters
    ''' at 0 and the strings empty.
    ''' </summary>
    Dim DataLoad As Boolean = True
    Dim RowNumber As Integer = 0
    Dim CashLedgerID As Integer = 0
    Dim CashLedgerName As String = ""
    Dim CashOpBal As Decimal = 0
    Dim CashOpDrCr As String = ""

    ''' <summary>
    ''' InitializeComponent must stay the first statement, because it creates every WithEvents
    ''' control declared above. Code placed before it would find those fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is False on the finalizer path, where managed components must not be
        ' touched. The Nothing check covers a container that InitializeComponent never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This base call runs on both paths and comes last, so the Form releases its own handle
        ' and child controls after the component container.
        MyBase.Dispose(disposing)
    End Sub
End Class
