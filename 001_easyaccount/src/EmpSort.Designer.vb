<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmpSort
    Inherits DevExpress.XtraEditors.XtraForm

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

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SortNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Size = New System.Drawing.Size(484, 410)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpNameCol, Me.SortNoCol, Me.EmpIDCol})
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee"
        Me.EmpNameCol.ReadOnly = True
        Me.EmpNameCol.Width = 300
        Me.SortNoCol.Name = "SortNoCol"
        Me.SortNoCol.HeaderText = "Sort No"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.Visible = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(400, 424)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.ClientSize = New System.Drawing.Size(500, 460)
        Me.Name = "EmpSort"
        Me.Text = "Employee Sorting"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
