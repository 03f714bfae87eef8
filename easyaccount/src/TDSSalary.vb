' Designer-managed part of a DevExpress form holding a grid with columns for salary bands, fixed
' amount, TDS percent, payee and TDS categories and IDs, surcharge and cess. It also declares a
' typed table adapter and binding source, a timer and status label. The constructor builds the
' controls, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TDSSalary
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The controls declared below stay Nothing until InitializeComponent creates them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose with a container present; on the
        ' finalizer path (disposing False) it is left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed last, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TDSSalaryListBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Typed adapter for the TDSSalaryList table in easyaccountDataSet.
    ''' </summary>
    Friend WithEvents TATDSSalaryList As easyaccount.easyaccountDataSetTableAdapters.TDSSalaryListTableAdapter
    Friend WithEvents TDSSalaryListDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FromSalaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToSalaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FixAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayeeCatCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSCatCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayeeIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SurchargeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EduCessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHECessCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are private; the integers start at 0 and DataLoad starts False until
    ''' assigned.
    ''' </summary>
    Dim TaxDedID As Integer
    Dim TDSPayeeID As Integer
    Dim DataLoad As Boolean
End Class
