' Declares the controls and form-level state of CustReceipt, a partial DevExpress XtraForm. The
' form is built from two toolbars, a menu, a status strip, several group panels of DevExpress
' editors, three standard DataGridView controls with typed column fields, and a popup container.
' Each control field is Friend WithEvents, so methods in the class can attach to its events with
' Handles clauses, and other code in the assembly can reach the control directly. The private
' fields at the end hold integer identifiers and Boolean flags that every method of the class can
' see. They have no initializers, so each new form starts with zeros and False.
Imports Microsoft.Office.Interop
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' A DefaultLookAndFeel component sets one shared skin and style for every DevExpress control
    ''' that follows the default look and feel, so the editors and group panels match without
    ''' per-control styling.
    ''' </summary>
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this field is typed as a ToolStripSeparator. It only draws a divider in
    ''' the menu, and it has no Click behaviour that a handler could rely on.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A PopupContainerControl hosts child controls that appear as a drop-down panel when a popup
    ''' editor is linked to it. Until then it does not show up as a normal part of the form layout.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Keeping these four columns as typed fields lets code index cells by column object (for
    ''' example row.Cells(PartyIDCol3.Index)) rather than by a string name. Such lookups keep
    ''' working if a column's Name text is changed in the designer.
    ''' </summary>
    Friend WithEvents CustomerNameCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit7 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These fourteen columns make one grid layout. Every column is a text column except
    ''' HoldChqCol4, which is a check box column. Any code that fills or reads rows must keep values
    ''' in step with the column order and types declared here.
    ''' </summary>
    Friend WithEvents CustomerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDDateCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells in a DataGridViewCheckBoxColumn hold check states rather than text. A cell that was
    ''' never set can hold Nothing, so code reading it should not assume it always holds a Boolean.
    ''' </summary>
    Friend WithEvents HoldChqCol4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AmountCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NarrationCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExHoldChqCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class scope declares Private instance fields. Each open CustReceipt window therefore
    ''' keeps its own copies, and no other form can read or change them.
    ''' </summary>
    Dim CustomerID As Integer
    Dim LedgerID As Integer
    ''' <summary>
    ''' IsDataLoading and DataLoad are separate Boolean fields. Both start False, and each keeps its
    ''' value until code in the class assigns it, so setting one has no effect on the other.
    ''' </summary>
    Dim IsDataLoading As Boolean
    Dim BankCashLedgerID As Integer
    Dim TransRefNumber As Integer
    Dim DataLoad As Boolean
    Dim LoadFrom As Boolean
    Dim UseCustSupList As Boolean

End Class
