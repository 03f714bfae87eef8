<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RptEmpMast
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
    Friend WithEvents EmpCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignationCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepartmentCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOJCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MobileCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.EmpCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignationCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepartmentCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOJCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MobileCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 13)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Show"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 45)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 380)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpCodeCol, Me.EmpNameCol, Me.DesignationCol, Me.DepartmentCol, Me.DOJCol, Me.MobileCol})
        Me.EmpCodeCol.Name = "EmpCodeCol"
        Me.EmpCodeCol.HeaderText = "Emp Code"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee"
        Me.DesignationCol.Name = "DesignationCol"
        Me.DesignationCol.HeaderText = "Designation"
        Me.DepartmentCol.Name = "DepartmentCol"
        Me.DepartmentCol.HeaderText = "Department"
        Me.DOJCol.Name = "DOJCol"
        Me.DOJCol.HeaderText = "Joined"
        Me.MobileCol.Name = "MobileCol"
        Me.MobileCol.HeaderText = "Mobile"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SimpleButton1, Me.DataGridView1})
        Me.ClientSize = New System.Drawing.Size(580, 435)
        Me.Name = "RptEmpMast"
        Me.Text = "Employee Master Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
