' Declares the controls and a few state fields of a Windows Forms form that mixes standard
' WinForms controls with DevExpress editors: text and date editors, combo boxes, two data grids,
' and toolbar, menu and status strips. No methods are declared. Every control field is Friend
' WithEvents, so its events can be bound with Handles clauses and it can be reached from other
' code in the same assembly. The plain Dim fields are private and start at the language defaults
' (0 or False) until code assigns them.
Imports DevExpress
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shows an error icon next to the control it is pointed at; it has no effect until a message
    ''' is set for that control.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, and only while it is enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Applies a shared skin to the DevExpress controls, so the grouped editors and buttons are
    ''' styled from this one component rather than each on its own.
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
    ''' <summary>
    ''' The column fields below hold no reference to either grid here; a column shows up only in the
    ''' grid whose Columns collection it is added to.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewSalesReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSalesReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its menu-item name, this field is typed as a separator.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Typed as TextEdit, so only TextEdit members are available through this field, whatever its
    ''' name.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' These six column fields describe one grid layout; the grid reads a cell's value by column
    ''' name or index, so renaming a column means updating every lookup that uses it.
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
    ''' <summary>
    ''' A second set of column fields, each holding one value per row; the ID columns hold keys
    ''' alongside the readable name and address columns.
    ''' </summary>
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column fields whose names end in 2 are distinct objects from the similarly named fields
    ''' above, so editing one set leaves the other unchanged.
    ''' </summary>
    Friend WithEvents ItemCodeCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A Byte holds only 0 to 255; with VB's default overflow checking, assigning 256 raises an
    ''' OverflowException.
    ''' </summary>
    Dim modkey As Byte 'MODULE KEY FOR DATABASE BACKUP & DELETE
    ''' <summary>
    ''' Also a Byte, so it can record a grid index only from 0 to 255; it starts at 0, which is
    ''' itself a valid index.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte  'GRID IDX ITEM MAS WAS CALLED FROM
    Dim PriceGrp As String 'PRICE GROUP
    ''' <summary>
    ''' Starts at 0 until a record is selected, so code that reads it cannot tell "none selected"
    ''' apart from an ID that really is 0.
    ''' </summary>
    Dim SalesReturnID As Integer 'ORDER ID WHICH SELECTED IN ORDERBOOK TO SHOW DATA
    Dim SalesREturnLedgerID As Integer
    ''' <summary>
    ''' An Integer, so it holds values up to 2,147,483,647; adding 1 to that maximum raises an
    ''' OverflowException.
    ''' </summary>
    Dim TransID As Integer 'NEW TRAN ID TO GET LAST REC
    Dim TransRefNumber As Integer 'tran ref number in report
    ''' <summary>
    ''' Starts False; when it is set True, code can tell that values are being filled in by a load
    ''' rather than typed by the user.
    ''' </summary>
    Dim DataLoad As Boolean 'PROC CAL MODE DATA LOADING OR NOT

    'COMPANY CONFIG
    Dim UseCustSupList As Boolean
End Class
