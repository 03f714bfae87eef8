' Partial class for a DevExpress XtraForm that declares the form's controls as fields, holds a few
' private state values, and releases its component container on disposal. The constructor must
' call InitializeComponent before any control field is used. Dispose cleans up the container first
' and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. WithEvents lets handler
    ''' methods bind to them through Handles clauses, and assigning a new control to one of these
    ''' fields moves those bindings to the new control.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields are text columns of a DataGridView; their order in
    ''' the grid is set where they are added, not by the order they are declared here.
    ''' </summary>
    Friend WithEvents EmpNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssignCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReasonCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepartmentCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GradeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignationCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpTitleCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A PopupContainerEdit shows a PopupContainerControl as its drop-down panel; the editor's
    ''' properties decide which container it opens.
    ''' </summary>
    Friend WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' These Dim fields are private to the class. DataLoad starts as False and modkey as 1; modkey
    ''' is a Byte, so it can only hold 0 to 255.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Integer fields without an initializer, such as EmpID and LeaveApplicationID, start at 0.
    ''' </summary>
    Dim EmpID As Integer
    Dim modkey As Byte = 1
    Dim LeaveApplicationID As Integer
    Dim IsAccountClosed As Boolean = False
    Dim LeaveTypeFound As Boolean = False
    Dim TempEmpID As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates the controls; until it runs, every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no control needed the container, so the check prevents a
        ' NullReferenceException. Cleanup runs only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's Dispose runs on every call, whichever way disposing is set.
        MyBase.Dispose(disposing)
    End Sub

End Class
