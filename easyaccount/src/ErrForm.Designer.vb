<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrForm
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

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Size = New System.Drawing.Size(384, 144)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.Controls.Add(Me.TextBox1)
        Me.ClientSize = New System.Drawing.Size(400, 160)
        Me.Name = "ErrForm"
        Me.Text = "Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
