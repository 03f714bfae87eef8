<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Narration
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
    Friend WithEvents NarrationDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NarrationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    Friend WithEvents TANarration As easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.NarrationDataGridView = New System.Windows.Forms.DataGridView
        Me.ColNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NarrationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TANarration = New easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
        Me.SuspendLayout()
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Narration"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(84, 8)
        Me.TextEdit1.Size = New System.Drawing.Size(380, 20)
        Me.NarrationDataGridView.Name = "NarrationDataGridView"
        Me.NarrationDataGridView.Location = New System.Drawing.Point(8, 36)
        Me.NarrationDataGridView.Size = New System.Drawing.Size(484, 376)
        Me.NarrationDataGridView.AllowUserToAddRows = False
        Me.NarrationDataGridView.ReadOnly = True
        Me.NarrationDataGridView.AutoGenerateColumns = False
        Me.NarrationDataGridView.DataSource = Me.NarrationBindingSource
        Me.NarrationDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNarration})
        Me.ColNarration.Name = "ColNarration"
        Me.ColNarration.Width = 440
        Me.ColNarration.HeaderText = "Narration"
        Me.ColNarration.DataPropertyName = "Narrate"
        Me.NarrationBindingSource.DataMember = "Narration"
        Me.NarrationBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.NarrationDataGridView)
        Me.ClientSize = New System.Drawing.Size(500, 420)
        Me.Name = "Narration"
        Me.Text = "Narration List"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
