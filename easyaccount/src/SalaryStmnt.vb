' Declares the controls and private state of a DevExpress XtraForm for a salary statement. Grid
' text columns cover attendance days, pay components, deductions, allowances and net pay,
' alongside a popup container, buttons, allowance and deduction text editors, a progress bar and a
' salary statement table adapter. The constructor calls InitializeComponent, so these controls
' exist before other code in the class uses them. The private fields start as False or zero flags
' and totals. Dispose releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any handler in this class that uses a Handles clause on these
    ''' members stays attached when a new control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalStatementTableAdapter1 As easyaccount.easyaccountDataSetTableAdapters.SalStatement1TableAdapter
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresentDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WeekOffCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LveResCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LveDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOPCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalaryDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BasicCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DACol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HRACol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotSalaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LssCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrossSalaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LessDebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LessDepositCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EPFCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESICol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherDedCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both CompCol and CompIDCol are declared on this one line and share its type and WithEvents
    ''' modifier.
    ''' </summary>
    Friend WithEvents CompCol, CompIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherDedCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherDedCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherDedCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherAllCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherAllCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherAllCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherAllCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NettCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsClearReserveCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtAll4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtAll3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtAll2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtAll1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtDed4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtDed3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtDed2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Starts as False, so code that checks this flag sees the data as not loaded until it is set.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' These four day totals are Decimal, so fractional day counts such as 0.5 are held exactly and
    ''' are not rounded to whole days.
    ''' </summary>
    Dim TotAttendDays As Decimal = 0
    Dim TotPayDays As Decimal = 0
    Dim TotNonPayDays As Decimal = 0
    Dim TotPresentDays As Decimal = 0
    ''' <summary>
    ''' Starts as False and stays so unless other code in the class sets it.
    ''' </summary>
    Dim IsLastMonthAcFound As Boolean = False
    ''' <summary>
    ''' Byte holds only 0 to 255, so assigning a value above 255 or below 0 throws an
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Dim MonthDays As Byte = 0
    Dim IncludeWeekOff As Boolean = False
    ''' <summary>
    ''' Also a Byte starting at 0, so the same 0 to 255 limit applies to any value stored here.
    ''' </summary>
    Dim SalCutOffDate As Byte = 0
    ''' <summary>
    ''' These remaining option flags all default to False, so each behaviour stays off until code in
    ''' the class sets its flag.
    ''' </summary>
    Dim CancelEmpWeekHoliOff As Boolean = False
    Dim ApplyOT As Boolean = False
    Dim AddOTSalary As Boolean = False
    Dim PaidEmpWeekOff As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only when disposing is True, so managed components are not touched on a finalizer
        ' call. The Nothing check covers a container that was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in every case, so the base form always releases its own resources after the
        ' component container.
        MyBase.Dispose(disposing)
    End Sub
End Class
