' Declares a Windows Forms window built from standard and DevExpress controls: grids, text, date
' and combo editors, group panels, a toolbar, a menu, a status bar and a timer. It also holds a
' typed data set, a binding source and a table adapter for a party-master query, plus private
' fields for form state. The constructor must call InitializeComponent before any control field is
' used, and Dispose releases the shared components container when the form is closed or disposed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets handlers attach through Handles clauses; assigning a different
    ''' instance to the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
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
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The binding source, typed data set and table adapter are declared together so a query result
    ''' can be loaded into the data set and shown through a bound control.
    ''' </summary>
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Grid column fields: IsReturnCol and IsDeliveryCol are checkbox columns holding Boolean
    ''' cells, and every other column here, IsSupReceiveCol included, is a text column.
    ''' </summary>
    Friend WithEvents VATPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReturnIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsReturnCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IsDeliveryCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DeliveryIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsSupReceiveCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SupReceiveIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private; the Byte fields hold only 0 to 255, so
    ''' assigning a larger value throws an OverflowException.
    ''' </summary>
    Dim modkey As Byte
    Dim CustomerID As Integer = 0
    Dim ItemMasterGridIDX As Byte
    ''' <summary>
    ''' With no initializer, PriceGrp stays Nothing until assigned, and ClaimID and DataLoad start
    ''' as 0 and False.
    ''' </summary>
    Dim PriceGrp As String
    Dim ClaimID As Integer
    Dim DataLoad As Boolean
    Dim ShowItemDescription As Boolean = False
    Dim DGVBillLoad As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim ShowPreviousYrBill As Boolean = False
    Dim UseSalesDescFrPurchase As Boolean = False
    ''' <summary>
    ''' With no initializer, this flag starts as False, the same as the flags above that set it
    ''' explicitly.
    ''' </summary>
    Dim UseCustSupList As Boolean

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent creates it, so code that touches a
    ''' control must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' only then; components is Nothing when no components were registered, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call releases the window handle and child controls, so it runs whichever branch
        ' was taken above.
        MyBase.Dispose(disposing)
    End Sub
End Class
