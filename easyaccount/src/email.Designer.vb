<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class email
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(12, 18)
        Me.LabelControl1.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "To"
        Me.TextEdit1.Location = New System.Drawing.Point(132, 15)
        Me.TextEdit1.Size = New System.Drawing.Size(340, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.LabelControl2.Location = New System.Drawing.Point(12, 46)
        Me.LabelControl2.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Your E-Mail"
        Me.TextEdit2.Location = New System.Drawing.Point(132, 43)
        Me.TextEdit2.Size = New System.Drawing.Size(340, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.LabelControl3.Location = New System.Drawing.Point(12, 74)
        Me.LabelControl3.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Subject"
        Me.TextEdit3.Location = New System.Drawing.Point(132, 71)
        Me.TextEdit3.Size = New System.Drawing.Size(340, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.LabelControl4.Location = New System.Drawing.Point(12, 102)
        Me.LabelControl4.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Message"
        Me.TextBox1.Location = New System.Drawing.Point(132, 99)
        Me.TextBox1.Size = New System.Drawing.Size(340, 150)
        Me.TextBox1.Name = "TextBox1"
        Me.SimpleButton1.Location = New System.Drawing.Point(286, 257)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Send"
        Me.SimpleButton2.Location = New System.Drawing.Point(382, 257)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 25)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "Close"
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.ClientSize = New System.Drawing.Size(486, 294)
        Me.Name = "email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Feedback"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
