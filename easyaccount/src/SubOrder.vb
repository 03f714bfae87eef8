' Declares the controls and form-level state of a DevExpress form for sub orders: the toolbar,
' menu, status bar, timer, editors, a binding source over the dataset and a set of grid columns.
' The constructor builds every control through InitializeComponent, and Dispose releases the
' designer's component container before the base form tears itself down. The plain fields below
' the controls hold order numbers, IDs, loading flags and the unit settings of an item.
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose and not during finalization. The
        ' null check covers the case where no component was ever placed in the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last, so the components above are freed before the form's own handle
        ' and child controls go.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these fields with Handles clauses, so assigning a new
    ''' control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDCMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents QtyUnitCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' One Dim with As Integer makes all three names Integers, and each starts at 0.
    ''' </summary>
    Dim SubOrdNumber, LedgerID, ContractorID As Integer
    ''' <summary>
    ''' Being a Byte, this index holds only 0 to 255, and assigning a value outside that range
    ''' raises an overflow.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte
    Dim SubOrdID As Integer
    ''' <summary>
    ''' Both load flags start as False, the Boolean default.
    ''' </summary>
    Dim LoadingExData As Boolean
    Dim DataLoad As Boolean
    Dim IsOrdComplete As Boolean = False
    ''' <summary>
    ''' Assigning Nothing to a value type stores its default, so FinishItemID and ReInputDCID start
    ''' at 0 and cannot hold a separate null state.
    ''' </summary>
    Dim FinishItemID As Integer = Nothing
    Dim ReInputDCID As Integer = Nothing
    ''' <summary>
    ''' These unit strings start as empty strings rather than Nothing, so string calls made on them
    ''' before they are set do not meet a null reference.
    ''' </summary>
    Dim IMainUnit As String = ""
    Dim IInnerUnit As String = ""
    ''' <summary>
    ''' As with the IDs above, Nothing here gives 0 for IUnitNos and 0 for the Byte IDecPlace, which
    ''' is limited to 0 through 255.
    ''' </summary>
    Dim IUnitNos As Integer = Nothing
    Dim IDecPlace As Byte = Nothing
    Dim IUnitType As String = ""

    ''' <summary>
    ''' In Visual Basic the field initializers above run after the implicit base constructor call
    ''' and before this body. The flags and unit defaults therefore already hold their starting
    ''' values when InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
