<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BudgetMast
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing unless a component needing the container was added, so it is
        ' checked first. It is disposed only when disposing is True; on the finalizer path other
        ' managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs last and on both paths, so the form's own handle and child controls
        ' are still released when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FromDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupsCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LedgersCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CostCentresCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GGroupNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GBudgetTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLedgerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LBudgetTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIncomeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CExpenseCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClosingBalanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLineNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents QLedgerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QSubGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QLedgerID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedMastQueryBindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' This typed dataset belongs to easyaccount.easyaccountDataSet, the class whose table
    ''' TALedMastQuery fills. EasyaccountDataSet11 is a separate easyaccountDataSet1 class, so a
    ''' table from one cannot be passed to the other's adapter.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    ''' <summary>
    ''' The ledger query adapter comes from the easyaccountDataSetTableAdapters namespace. Its Fill
    ''' needs a LedMastQuery table from EasyaccountDataSet1, not from EasyaccountDataSet11.
    ''' </summary>
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    Friend WithEvents DGVGenGrp As System.Windows.Forms.DataGridView
    Friend WithEvents GroupNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubPrimaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsSubGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CostIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The cost centre adapter comes from easyaccountDataSet1TableAdapters. It pairs with
    ''' EasyaccountDataSet11 and CostCentMastBindingSource1, not with the ledger dataset above.
    ''' </summary>
    Friend WithEvents TACostCentMast As easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
    Friend WithEvents CostCentMastBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet11 As easyaccount.easyaccountDataSet1

    ''' <summary>
    ''' Dim at class level is Private, so only this class and its other partial parts can read or
    ''' set BudgetID. Each new form starts at 0.
    ''' </summary>
    Dim BudgetID As Integer = 0
    ''' <summary>
    ''' Each new form starts with DataLoad False. Only this class and its partial parts can change
    ''' it.
    ''' </summary>
    Dim DataLoad As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any code touches the controls, because every WithEvents
    ''' field above is Nothing until it runs. Setup that needs the controls belongs after this call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
