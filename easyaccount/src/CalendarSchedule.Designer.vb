<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarSchedule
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
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubjectCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EventIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubjectCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EventIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl1.Text = "Calendar"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(130, 9)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl2.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl2.Text = "Month of"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(130, 35)
        Me.DateEdit1.Size = New System.Drawing.Size(120, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 65)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Show"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(110, 65)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton2.Text = "&New Event"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(210, 65)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton3.Text = "&Delete"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 97)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 300)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.SubjectCol, Me.EventIDCol})
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.SubjectCol.Name = "SubjectCol"
        Me.SubjectCol.HeaderText = "Event"
        Me.EventIDCol.Name = "EventIDCol"
        Me.EventIDCol.HeaderText = "EventID"
        Me.EventIDCol.Visible = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl1, Me.ComboBoxEdit1, Me.LabelControl2, Me.DateEdit1, Me.SimpleButton1, Me.SimpleButton2, Me.SimpleButton3, Me.DataGridView1})
        Me.ClientSize = New System.Drawing.Size(580, 407)
        Me.Name = "CalendarSchedule"
        Me.Text = "Calendar Schedule"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
