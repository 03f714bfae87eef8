<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickStart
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Size = New System.Drawing.Size(260, 200)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Text = "Getting Started"
        Me.SimpleButton1.Location = New System.Drawing.Point(20, 30)
        Me.SimpleButton1.Size = New System.Drawing.Size(220, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Company Settings"
        Me.SimpleButton2.Location = New System.Drawing.Point(20, 63)
        Me.SimpleButton2.Size = New System.Drawing.Size(220, 25)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "General Settings"
        Me.SimpleButton3.Location = New System.Drawing.Point(20, 96)
        Me.SimpleButton3.Size = New System.Drawing.Size(220, 25)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Text = "User Creation"
        Me.SimpleButton4.Location = New System.Drawing.Point(20, 129)
        Me.SimpleButton4.Size = New System.Drawing.Size(220, 25)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Text = "New Ledger"
        Me.SimpleButton5.Location = New System.Drawing.Point(20, 162)
        Me.SimpleButton5.Size = New System.Drawing.Size(220, 25)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Text = "Item Master"
        Me.CheckEdit1.Location = New System.Drawing.Point(12, 220)
        Me.CheckEdit1.Size = New System.Drawing.Size(260, 19)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Show Quick Start at Start-Up"
        Me.SimpleButton6.Location = New System.Drawing.Point(182, 247)
        Me.SimpleButton6.Size = New System.Drawing.Size(90, 25)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Text = "Close"
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.SimpleButton4)
        Me.GroupControl1.Controls.Add(Me.SimpleButton5)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.SimpleButton6)
        Me.ClientSize = New System.Drawing.Size(284, 284)
        Me.Name = "QuickStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick Start"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
End Class
