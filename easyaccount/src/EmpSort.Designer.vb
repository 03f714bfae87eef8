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

    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SortNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 13)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Save"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 45)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 380)
        Me.DataGridView1.ReadOnly = False
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpNameCol, Me.SortNoCol, Me.EmpIDCol})
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee"
        Me.SortNoCol.Name = "SortNoCol"
        Me.SortNoCol.HeaderText = "Sort No"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.HeaderText = "EmpID"
        Me.EmpIDCol.Visible = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SimpleButton1, Me.DataGridView1})
        Me.ClientSize = New System.Drawing.Size(580, 435)
        Me.Name = "EmpSort"
        Me.Text = "Employee Name Sorting"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
