' Declares the sales order form's controls and the private values it keeps between events, as part
' of a partial Form class. Every control field is WithEvents, so handlers written with Handles
' clauses attach to whatever instance the field holds. The Dim fields at the end are private to
' the class and start at their type defaults: zero for the numbers, False for the Boolean and
' Nothing for the Strings. Code that reads them must allow for those values until they are set.
Imports DAL.SQLServer
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Assigning a new instance to a WithEvents field moves its Handles-bound events from the old
    ''' instance to the new one, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This component is never shown; it sets the default look and feel used by DevExpress
    ''' controls.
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
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AreaCol As DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As DataGridViewTextBoxColumn
    Friend WithEvents DisTypeCol As DataGridViewTextBoxColumn

    ''' <summary>
    ''' SalesOrderNumber and SalesOrderID are separate Integers, so setting one does not change the
    ''' other, and each is 0 until assigned.
    ''' </summary>
    Dim SalesOrderNumber As Integer
    ''' <summary>
    ''' Both IDs share one Dim and both start at 0.
    ''' </summary>
    Dim LedgerID, CustomerID As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255, so converting an index of 256 into it raises an
    ''' OverflowException.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte
    Dim PriceGrp As String
    Dim SalesOrderID As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Dim UseCustSupList As Boolean
    ''' <summary>
    ''' Nothing until set, while CashLedgerID beside it starts at 0.
    ''' </summary>
    Dim CashLedgerName As String
    Dim CashLedgerID As Integer
End Class
