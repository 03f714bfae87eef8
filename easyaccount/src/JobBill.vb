' Declares the controls and components of a Windows Forms form that mixes standard WinForms grids
' and labels with DevExpress editors, plus a few private state fields for the form's logic. Every
' control field is WithEvents, so any method in the class can bind to its events with a Handles
' clause. Being Partial, the class may be split across files, and all its parts share these
' fields. Option Strict Off applies only to this file and allows implicit narrowing conversions
' and late binding here.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An ErrorProvider shows an error icon and tooltip beside a control once SetError is called
    ''' for that control.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly, but a slow handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DefaultLookAndFeel sets the skin for DevExpress controls that use the default look and feel,
    ''' so changing it restyles those editors but not the standard WinForms grids and labels.
    ''' </summary>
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
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents NewBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A BindingSource tracks the current position between its data source and bound controls, and
    ''' changing its DataSource or Filter refreshes every control bound through it.
    ''' </summary>
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Typed table adapter of the easyaccountDataSet typed dataset, so it fills tables of that
    ''' dataset class, not of easyaccountDataSet1 declared below.
    ''' </summary>
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Holding each column as a field lets code reach a cell by column, as
    ''' row.Cells(ItemCodeCol.Index), so moving a column in the designer does not shift those
    ''' lookups.
    ''' </summary>
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsDescSelectedCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' easyaccountDataSet1 is a different class from easyaccountDataSet, so GodownMast data and
    ''' ItemMaster data are held in separate dataset objects.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    ''' <summary>
    ''' Adapter for the GodownMast table of easyaccountDataSet1, the same dataset class as the field
    ''' above.
    ''' </summary>
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    ''' <summary>
    ''' Typed as a TextEdit despite its name, so only TextEdit members can be reached through this
    ''' field.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' These text-box columns hold cell values as Object, so arithmetic on them relies on
    ''' conversions that Option Strict Off lets happen implicitly.
    ''' </summary>
    Friend WithEvents AddLessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A Dim at class level is Private, and a Byte holds only 0 to 255, so assigning 256 raises an
    ''' OverflowException.
    ''' </summary>
    Dim modkey As Byte
    ''' <summary>
    ''' These Integer fields are 0 until assigned and top out at 2,147,483,647; adding past that
    ''' raises OverflowException because VB checks integer overflow by default.
    ''' </summary>
    Dim JobBillNumber As Integer
    Dim LedgerID As Integer
    Dim CustomerID As Integer
    ''' <summary>
    ''' As a Byte this index fits only rows 0 to 255, so storing a row index of 300 throws
    ''' OverflowException.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte
    ''' <summary>
    ''' Starts as Nothing, which compares equal to an empty string with the = operator, yet calling
    ''' a method such as Trim on it throws NullReferenceException.
    ''' </summary>
    Dim PriceGrp As String
    Dim JobBillID As Integer
    Dim WagesLedgerID As Integer
    Dim TransID As Integer
    Dim TransRefNumber As Integer
    ''' <summary>
    ''' Starts False until assigned, like every Boolean field.
    ''' </summary>
    Dim DataLoad As Boolean

End Class
