' Holds the designer-side declarations of a DevExpress XtraForm: many text-box grid columns, a
' godown grid with its BindingSource and a GodownMast TableAdapter from the easyaccountDataSet1
' typed dataset, a text editor, and two private state fields. The constructor runs
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not during finalization, and
        ' the null check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last, so XtraForm still releases its own resources after the
        ' container is gone.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class attach to these
    ''' columns' events.
    ''' </summary>
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JobCardIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyRefNoCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LotCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProcessCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecimalCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JobCardIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' As a Byte, GridPos holds only 0 to 255, so a 256th step past 255 raises an OverflowException
    ''' under default checked arithmetic.
    ''' </summary>
    Dim GridPos As Byte = 0
    ''' <summary>
    ''' With no initializer, this flag starts as False.
    ''' </summary>
    Dim DGVLoad As Boolean

End Class
