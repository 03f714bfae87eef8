<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CostCentreMast
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CostCentMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CostIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet11 As easyaccount.easyaccountDataSet1
    Friend WithEvents TACostCentMast As easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.CostCentMastDataGridView = New System.Windows.Forms.DataGridView
        Me.CostIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentreCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet11 = New easyaccount.easyaccountDataSet1
        Me.TACostCentMast = New easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
        Me.SuspendLayout()
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Cost Centre"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(84, 8)
        Me.TextEdit1.Size = New System.Drawing.Size(300, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(104, 34)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 34)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Delete"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(8, 34)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&New"
        Me.CostCentMastDataGridView.Name = "CostCentMastDataGridView"
        Me.CostCentMastDataGridView.Location = New System.Drawing.Point(8, 70)
        Me.CostCentMastDataGridView.Size = New System.Drawing.Size(484, 342)
        Me.CostCentMastDataGridView.AllowUserToAddRows = False
        Me.CostCentMastDataGridView.ReadOnly = True
        Me.CostCentMastDataGridView.AutoGenerateColumns = False
        Me.CostCentMastDataGridView.DataSource = Me.CostCentMastBindingSource
        Me.CostCentMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CostIDCol, Me.CostCentreCol})
        Me.CostIDCol.Name = "CostIDCol"
        Me.CostIDCol.Visible = False
        Me.CostIDCol.DataPropertyName = "CostID"
        Me.CostCentreCol.Name = "CostCentreCol"
        Me.CostCentreCol.Width = 440
        Me.CostCentreCol.HeaderText = "Cost Centre"
        Me.CostCentreCol.DataPropertyName = "CostCentre"
        Me.CostCentMastBindingSource.DataMember = "CostCentMast"
        Me.CostCentMastBindingSource.DataSource = Me.EasyaccountDataSet11
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.CostCentMastDataGridView)
        Me.ClientSize = New System.Drawing.Size(500, 420)
        Me.Name = "CostCentreMast"
        Me.Text = "Cost Centre Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
