<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RptAttPreSum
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

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresentCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PresentCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl1.Text = "From Date"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(130, 9)
        Me.DateEdit1.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl2.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl2.Text = "To Date"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(130, 35)
        Me.DateEdit2.Size = New System.Drawing.Size(120, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 65)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Show"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 97)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 330)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpNameCol, Me.PresentCol})
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee"
        Me.PresentCol.Name = "PresentCol"
        Me.PresentCol.HeaderText = "Present Days"
        Me.LabelControl3.Location = New System.Drawing.Point(200, 70)
        Me.LabelControl3.Text = "Total : 0"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl1, Me.DateEdit1, Me.LabelControl2, Me.DateEdit2, Me.SimpleButton1, Me.DataGridView1, Me.LabelControl3})
        Me.ClientSize = New System.Drawing.Size(580, 437)
        Me.Name = "RptAttPreSum"
        Me.Text = "Attendance Present Summary"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
