<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GodownMast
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
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl1.Text = "Godown Name"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(130, 9)
        Me.TextEdit1.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl2.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl2.Text = "Street"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(130, 35)
        Me.TextEdit2.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl3.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl3.Text = "Area"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(130, 61)
        Me.TextEdit3.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl4.Location = New System.Drawing.Point(10, 90)
        Me.LabelControl4.Text = "Place"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(130, 87)
        Me.TextEdit4.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl5.Location = New System.Drawing.Point(10, 116)
        Me.LabelControl5.Text = "Pincode"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(130, 113)
        Me.TextEdit5.Size = New System.Drawing.Size(120, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 143)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(110, 143)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton2.Text = "&Delete"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(210, 143)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton3.Text = "&New"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 175)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 250)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.GodownIDCol})
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.HeaderText = "Place"
        Me.StreetCol.Name = "StreetCol"
        Me.StreetCol.HeaderText = "Street"
        Me.AreaCol.Name = "AreaCol"
        Me.AreaCol.HeaderText = "Area"
        Me.PincodeCol.Name = "PincodeCol"
        Me.PincodeCol.HeaderText = "Pincode"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.Visible = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl1, Me.TextEdit1, Me.LabelControl2, Me.TextEdit2, Me.LabelControl3, Me.TextEdit3, Me.LabelControl4, Me.TextEdit4, Me.LabelControl5, Me.TextEdit5, Me.SimpleButton1, Me.SimpleButton2, Me.SimpleButton3, Me.DataGridView1})
        Me.ClientSize = New System.Drawing.Size(580, 435)
        Me.Name = "GodownMast"
        Me.Text = "New Godown"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
