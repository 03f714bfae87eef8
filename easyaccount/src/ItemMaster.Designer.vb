<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMaster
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
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpStockCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpStockCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl1.Text = "Item Code"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl2.Text = "Item Name"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl3.Text = "Unit"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 90)
        Me.LabelControl4.Text = "Purchase Rate"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 116)
        Me.LabelControl5.Text = "Sales Rate"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 142)
        Me.LabelControl6.Text = "MRP"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 168)
        Me.LabelControl7.Text = "VAT %"
        Me.LabelControl8.Location = New System.Drawing.Point(10, 194)
        Me.LabelControl8.Text = "Opening Stock"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(110, 9)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(110, 35)
        Me.TextEdit2.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(110, 61)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(110, 87)
        Me.TextEdit3.Size = New System.Drawing.Size(120, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(110, 113)
        Me.TextEdit4.Size = New System.Drawing.Size(120, 20)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(110, 139)
        Me.TextEdit5.Size = New System.Drawing.Size(120, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(110, 165)
        Me.TextEdit6.Size = New System.Drawing.Size(120, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(110, 191)
        Me.TextEdit7.Size = New System.Drawing.Size(120, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(260, 87)
        Me.CheckEdit1.Size = New System.Drawing.Size(150, 20)
        Me.CheckEdit1.Properties.Caption = "Active"
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(260, 113)
        Me.CheckEdit2.Size = New System.Drawing.Size(150, 20)
        Me.CheckEdit2.Properties.Caption = "Kit Item"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 250)
        Me.DataGridView1.Size = New System.Drawing.Size(560, 250)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol, Me.ItemNameCol, Me.UnitCol, Me.OpStockCol, Me.ItemIDCol})
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.ItemNameCol.Width = 200
        Me.UnitCol.Name = "UnitCol"
        Me.UnitCol.HeaderText = "Unit"
        Me.OpStockCol.Name = "OpStockCol"
        Me.OpStockCol.HeaderText = "Opening Stock"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.Visible = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton1.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(110, 220)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton2.Text = "&Delete"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(210, 220)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton3.Text = "&New"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl1, Me.LabelControl2, Me.LabelControl3, Me.LabelControl4, Me.LabelControl5, Me.LabelControl6, Me.LabelControl7, Me.LabelControl8, Me.TextEdit1, Me.TextEdit2, Me.ComboBoxEdit1, Me.TextEdit3, Me.TextEdit4, Me.TextEdit5, Me.TextEdit6, Me.TextEdit7, Me.CheckEdit1, Me.CheckEdit2, Me.SimpleButton1, Me.SimpleButton2, Me.SimpleButton3, Me.DataGridView1})
        Me.ClientSize = New System.Drawing.Size(580, 510)
        Me.Name = "ItemMaster"
        Me.Text = "Item Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
