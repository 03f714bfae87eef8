<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STax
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

    Friend WithEvents STMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents STNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    Friend WithEvents TASTMastQuery As easyaccount.easyaccountDataSetTableAdapters.STMastQueryTableAdapter
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.STMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.STNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TASTMastQuery = New easyaccount.easyaccountDataSetTableAdapters.STMastQueryTableAdapter
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.STMastQueryDataGridView.Name = "STMastQueryDataGridView"
        Me.STMastQueryDataGridView.Location = New System.Drawing.Point(300, 8)
        Me.STMastQueryDataGridView.Size = New System.Drawing.Size(392, 404)
        Me.STMastQueryDataGridView.AllowUserToAddRows = False
        Me.STMastQueryDataGridView.ReadOnly = True
        Me.STMastQueryDataGridView.AutoGenerateColumns = False
        Me.STMastQueryDataGridView.DataSource = Me.STMastQueryBindingSource
        Me.STMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STNameCol, Me.STCodeCol, Me.TaxCol, Me.STIDCol})
        Me.STNameCol.Name = "STNameCol"
        Me.STNameCol.HeaderText = "Service"
        Me.STNameCol.DataPropertyName = "STName"
        Me.STCodeCol.Name = "STCodeCol"
        Me.STCodeCol.HeaderText = "Code"
        Me.STCodeCol.DataPropertyName = "STCode"
        Me.TaxCol.Name = "TaxCol"
        Me.TaxCol.HeaderText = "Tax %"
        Me.TaxCol.DataPropertyName = "Tax"
        Me.STIDCol.Name = "STIDCol"
        Me.STIDCol.Visible = False
        Me.STIDCol.DataPropertyName = "STID"
        Me.STMastQueryBindingSource.DataMember = "STMastQuery"
        Me.STMastQueryBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl1.Text = "Code"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(134, 8)
        Me.TextEdit1.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(8, 34)
        Me.LabelControl2.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl2.Text = "Name"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(134, 34)
        Me.TextEdit2.Size = New System.Drawing.Size(160, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(8, 60)
        Me.LabelControl3.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl3.Text = "Tax A/c No"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(134, 60)
        Me.TextEdit3.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(8, 86)
        Me.LabelControl4.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl4.Text = "Fine/Interest A/c No"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(134, 86)
        Me.TextEdit4.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(8, 112)
        Me.LabelControl5.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl5.Text = "Tax %"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(134, 112)
        Me.TextEdit5.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(8, 138)
        Me.LabelControl6.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl6.Text = "Cess %"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(134, 138)
        Me.TextEdit6.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(8, 164)
        Me.LabelControl7.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl7.Text = "S.H.E. Cess %"
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(134, 164)
        Me.TextEdit7.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(8, 190)
        Me.LabelControl8.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl8.Text = "Abatement %"
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(134, 190)
        Me.TextEdit8.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(8, 216)
        Me.LabelControl9.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl9.Text = "Notification No"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(134, 216)
        Me.TextEdit9.Size = New System.Drawing.Size(140, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(104, 242)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 242)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Delete"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(8, 242)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&New"
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.STMastQueryDataGridView)
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Name = "STax"
        Me.Text = "Service Tax"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
