<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects
        ' such as the components container must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases the components registered in it, which are not
            ' child controls and so are not reached by the base call.
            components.Dispose()
        End If
        ' Must run on both paths so the form's child controls and window handle are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DrCrCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurDrCr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCashAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenCashAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are Private to this form. They keep their values for the life of the
    ''' instance, so a value set for one entry remains until the code resets it.
    ''' </summary>
    Dim JournalEntryRefNo As Integer = 0
    Dim DirectEntry As Boolean
    Dim SelLedID As Integer = 0
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Starts as Nothing rather than "", unlike VType and VName. Comparing with = treats Nothing
    ''' and "" alike, but calling a member on it before it is assigned throws.
    ''' </summary>
    Dim CashLedgerName As String
    Dim CashLedgerID As Integer
    Dim PreCashTotal As Decimal = 0
    Dim LoadFrom As Boolean = False
    Dim VType As String = ""
    Dim VName As String = ""
    ''' <summary>
    ''' A Guid is a structure, so this holds Guid.Empty until assigned and can never be Nothing.
    ''' </summary>
    Dim ExRowGUID As System.Guid

    ''' <summary>
    ''' InitializeComponent must run before any code reaches the controls above, which stay Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
