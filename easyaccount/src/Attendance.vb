' Declares the Attendance form as a DevExpress XtraForm, with Friend WithEvents references to its
' grid columns, labels, editors, toolstrip items and progress bar, plus two private Boolean flags.
' The constructor runs InitializeComponent so those references get assigned. Dispose frees the
' designer's component container and then hands off to the base form's cleanup. Because the fields
' are WithEvents, any Handles clause on them is attached when a control is assigned to the field
' and detached when the field is replaced or cleared.
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The columns _17 through _30 are plain text columns of a standard Windows Forms DataGridView,
    ''' not the DevExpress grid types imported above. Their leading underscore is required because a
    ''' Visual Basic identifier cannot start with a digit.
    ''' </summary>
    Friend WithEvents _17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These text columns are Friend, so other code in the same assembly can reach cells through
    ''' the column object itself rather than by an index or a name string.
    ''' </summary>
    Friend WithEvents CompanyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignationCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AttendanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CommentsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsPaidCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LeaveAppIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dayscol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TourNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes this field Private to Attendance, and it starts False for every new
    ''' instance of the form.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Like DataLoad, this is a private per-instance flag that starts False.
    ''' </summary>
    Dim modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first: until it does, every control field above is Nothing, and
    ''' any member access on one throws a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, so managed
        ' components are released only then. The Nothing check covers a form that never created
        ' the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs in every case, after the container is handled, so the base form's own
        ' cleanup happens whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

End Class
