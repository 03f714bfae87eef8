<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImport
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataImport))
Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupControl1.SuspendLayout()
CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'MenuStrip1
'
Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
Me.MenuStrip1.Name = "MenuStrip1"
Me.MenuStrip1.Size = New System.Drawing.Size(515, 24)
Me.MenuStrip1.TabIndex = 0
Me.MenuStrip1.Text = "MenuStrip1"
'
'ToolStrip1
'
Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
Me.ToolStrip1.Name = "ToolStrip1"
Me.ToolStrip1.Size = New System.Drawing.Size(515, 25)
Me.ToolStrip1.TabIndex = 1
Me.ToolStrip1.Text = "ToolStrip1"
'
'StatusStrip1
'
Me.StatusStrip1.Location = New System.Drawing.Point(0, 304)
Me.StatusStrip1.Name = "StatusStrip1"
Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
Me.StatusStrip1.Size = New System.Drawing.Size(515, 22)
Me.StatusStrip1.TabIndex = 2
Me.StatusStrip1.Text = "StatusStrip1"
'
'GroupControl1
'
Me.GroupControl1.Controls.Add(Me.SimpleButton8)
Me.GroupControl1.Controls.Add(Me.SimpleButton7)
Me.GroupControl1.Controls.Add(Me.SimpleButton6)
Me.GroupControl1.Controls.Add(Me.SimpleButton5)
Me.GroupControl1.Controls.Add(Me.SimpleButton4)
Me.GroupControl1.Controls.Add(Me.SimpleButton3)
Me.GroupControl1.Controls.Add(Me.TextEdit1)
Me.GroupControl1.Controls.Add(Me.SimpleButton2)
Me.GroupControl1.Controls.Add(Me.SimpleButton1)
Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
Me.GroupControl1.Name = "GroupControl1"
Me.GroupControl1.Size = New System.Drawing.Size(515, 255)
Me.GroupControl1.TabIndex = 3
'
'SimpleButton8
'
Me.SimpleButton8.Location = New System.Drawing.Point(332, 125)
Me.SimpleButton8.Name = "SimpleButton8"
Me.SimpleButton8.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton8.TabIndex = 8
Me.SimpleButton8.Text = "Update ItemTrans"
'
'SimpleButton7
'
Me.SimpleButton7.Location = New System.Drawing.Point(332, 93)
Me.SimpleButton7.Name = "SimpleButton7"
Me.SimpleButton7.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton7.TabIndex = 7
Me.SimpleButton7.Text = "Update Item Data"
'
'SimpleButton6
'
Me.SimpleButton6.Enabled = False
Me.SimpleButton6.Location = New System.Drawing.Point(199, 157)
Me.SimpleButton6.Name = "SimpleButton6"
Me.SimpleButton6.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton6.TabIndex = 6
Me.SimpleButton6.Text = "Voucher Cr.Note"
'
'SimpleButton5
'
Me.SimpleButton5.Enabled = False
Me.SimpleButton5.Location = New System.Drawing.Point(199, 125)
Me.SimpleButton5.Name = "SimpleButton5"
Me.SimpleButton5.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton5.TabIndex = 5
Me.SimpleButton5.Text = "Voucher Receipts"
'
'SimpleButton4
'
Me.SimpleButton4.Enabled = False
Me.SimpleButton4.Location = New System.Drawing.Point(199, 93)
Me.SimpleButton4.Name = "SimpleButton4"
Me.SimpleButton4.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton4.TabIndex = 4
Me.SimpleButton4.Text = "Transfer Invoice"
'
'SimpleButton3
'
Me.SimpleButton3.Location = New System.Drawing.Point(188, 51)
Me.SimpleButton3.Name = "SimpleButton3"
Me.SimpleButton3.Size = New System.Drawing.Size(55, 23)
Me.SimpleButton3.TabIndex = 3
Me.SimpleButton3.Text = "Verify"
'
'TextEdit1
'
Me.TextEdit1.Location = New System.Drawing.Point(65, 54)
Me.TextEdit1.Name = "TextEdit1"
Me.TextEdit1.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.TextEdit1.Size = New System.Drawing.Size(117, 20)
Me.TextEdit1.TabIndex = 2
'
'SimpleButton2
'
Me.SimpleButton2.Enabled = False
Me.SimpleButton2.Location = New System.Drawing.Point(66, 125)
Me.SimpleButton2.Name = "SimpleButton2"
Me.SimpleButton2.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton2.TabIndex = 1
Me.SimpleButton2.Text = "Import Party Master"
'
'SimpleButton1
'
Me.SimpleButton1.Enabled = False
Me.SimpleButton1.Location = New System.Drawing.Point(66, 93)
Me.SimpleButton1.Name = "SimpleButton1"
Me.SimpleButton1.Size = New System.Drawing.Size(117, 26)
Me.SimpleButton1.TabIndex = 0
Me.SimpleButton1.Text = "Import Item Master"
Me.SimpleButton1.Visible = False
'
'DefaultLookAndFeel1
'
Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
'
'DataImport
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(515, 326)
Me.Controls.Add(Me.GroupControl1)
Me.Controls.Add(Me.StatusStrip1)
Me.Controls.Add(Me.ToolStrip1)
Me.Controls.Add(Me.MenuStrip1)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.HelpButton = True
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.MainMenuStrip = Me.MenuStrip1
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "DataImport"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Data Import"
CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupControl1.ResumeLayout(False)
CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
End Class
