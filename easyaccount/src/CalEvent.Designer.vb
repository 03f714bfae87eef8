<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalEvent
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
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl1.Text = "Calendar"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(130, 9)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl2.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl2.Text = "Date"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(130, 35)
        Me.DateEdit1.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl3.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl3.Text = "Event"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(130, 61)
        Me.TextEdit1.Size = New System.Drawing.Size(400, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 91)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Save"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl1, Me.ComboBoxEdit1, Me.LabelControl2, Me.DateEdit1, Me.LabelControl3, Me.TextEdit1, Me.SimpleButton1})
        Me.ClientSize = New System.Drawing.Size(580, 123)
        Me.Name = "CalEvent"
        Me.Text = "Calendar Event"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
