Imports DevExpress.LookAndFeel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields detaches the Handles-clause
    ''' handlers from the old object and attaches them to the new one. Replacing a control at run
    ''' time keeps its handlers only through the field.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LoadUsageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Items come from easyaccountDataSet, while cost centres and godowns come from
    ''' easyaccountDataSet1. Filling or clearing one dataset leaves the other's tables unchanged.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    Friend WithEvents CostCentMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TACostCentMast As easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
    Friend WithEvents CostCentMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CostCentreCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    ''' <summary>
    ''' This is declared as a TextEdit, so it has no drop-down list of its own despite the name.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit

    Dim DGVLoad As Boolean = False
    ''' <summary>
    ''' As a Byte, modkey can hold only 0 to 255, and it starts at 1.
    ''' </summary>
    Dim modkey As Byte = 1
    ''' <summary>
    ''' As a Byte, DGVIndex can hold only 0 to 255, which also caps any row index kept in it at 255.
    ''' </summary>
    Dim DGVIndex As Byte = 0

    ''' <summary>
    ''' The WithEvents fields have no initializers, so they stay Nothing until InitializeComponent
    ''' assigns them. Any code placed before that call that touches a control throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; a finalizer call passes
        ' False and must not touch other objects. The components container stays Nothing if no
        ' designer component was added, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, because it releases the window handle and the child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
