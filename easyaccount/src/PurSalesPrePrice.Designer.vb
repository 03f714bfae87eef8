<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurSalesPrePrice
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DateEdit1.Location = New System.Drawing.Point(12, 12)
        Me.RadioGroup1.Location = New System.Drawing.Point(450, 8)
        Me.RadioGroup1.Size = New System.Drawing.Size(320, 25)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Last Purchase Price"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Last Sales Price")})
        Me.RadioGroup1.SelectedIndex = 0
        Me.SimpleButton1.Location = New System.Drawing.Point(250, 10)
        Me.SimpleButton1.Text = "Show"
        Me.SimpleButton2.Location = New System.Drawing.Point(340, 10)
        Me.SimpleButton2.Text = "Close"
        Me.DataGridView1.Location = New System.Drawing.Point(12, 40)
        Me.DataGridView1.Size = New System.Drawing.Size(760, 400)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.Add("itemcodecol", "Item Code")
        Me.DataGridView1.Columns.Add("itemnamecol", "Item Name")
        Me.DataGridView1.Columns.Add("partycol", "Party")
        Me.DataGridView1.Columns.Add("billdatecol", "Bill Date")
        Me.DataGridView1.Columns.Add("pricecol", "Price")
        Me.DataGridView1.Columns.Add("priceunitcol", "Per")
        Me.ClientSize = New System.Drawing.Size(784, 472)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DateEdit1, Me.RadioGroup1, Me.SimpleButton1, Me.SimpleButton2, Me.DataGridView1})
        Me.Name = "PurSalesPrePrice"
        Me.Text = "Last Purchase/Sales Price"
    End Sub
End Class
