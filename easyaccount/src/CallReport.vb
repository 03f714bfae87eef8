' Part of the CallReport form that declares its grid columns, DevExpress editors and buttons, and
' a set of integer IDs, reference numbers and a loading flag. The constructor resets that state
' before the designer builds the controls, and Dispose releases the designer's component container
' together with the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose and only when one was created. The
        ' base call runs in every case, so the inherited form still does its own cleanup.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles attach to these columns and controls.
    ''' </summary>
    Friend WithEvents CallNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComplaintCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReportDetailCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceChargeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentByCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CallRecdByCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CallTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CallIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    Dim ReportID, CallID, CustomerID, EmpID, ServiceLedgerID, BankCashLedgerID, CustLedgerID As Integer
    Dim ExEntryRefNumber, ExReceiptEntryRefNumber As Integer
    Dim ExRefNo As String
    Dim DataLoading As Boolean
    ''' <summary>
    ''' The fields are set before InitializeComponent, so any handler fired while the controls are
    ''' built sees zero IDs, an empty ExRefNo and DataLoading False.
    ''' </summary>
    Sub New()

        ReportID = 0
        CallID = 0
        CustomerID = 0
        EmpID = 0

        ServiceLedgerID = 0
        BankCashLedgerID = 0
        CustLedgerID = 0
        ExEntryRefNumber = 0
        ExReceiptEntryRefNumber = 0
        ExRefNo = ""
        DataLoading = False

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
