<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RptAgentCom
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "From"
        Me.DateEdit1.Location = New System.Drawing.Point(50, 12)
        Me.Label3.Location = New System.Drawing.Point(168, 15)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "To"
        Me.DateEdit2.Location = New System.Drawing.Point(192, 12)
        Me.SimpleButton1.Location = New System.Drawing.Point(310, 10)
        Me.SimpleButton1.Text = "Show"
        Me.SimpleButton2.Location = New System.Drawing.Point(400, 10)
        Me.SimpleButton2.Text = "Close"
        Me.DataGridView1.Location = New System.Drawing.Point(12, 40)
        Me.DataGridView1.Size = New System.Drawing.Size(760, 400)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.Add("agentcol", "Agent")
        Me.DataGridView1.Columns.Add("billnocol", "Bill No")
        Me.DataGridView1.Columns.Add("billdatecol", "Bill Date")
        Me.DataGridView1.Columns.Add("customercol", "Customer")
        Me.DataGridView1.Columns.Add("billamountcol", "Bill Amount")
        Me.DataGridView1.Columns.Add("agentpercol", "Commission %")
        Me.DataGridView1.Columns.Add("agentamtcol", "Commission")
        Me.Label4.Location = New System.Drawing.Point(550, 448)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Total"
        Me.Label1.Location = New System.Drawing.Point(600, 448)
        Me.Label1.Size = New System.Drawing.Size(170, 16)
        Me.ClientSize = New System.Drawing.Size(784, 472)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DateEdit1, Me.DateEdit2, Me.SimpleButton1, Me.SimpleButton2, Me.DataGridView1, Me.Label1, Me.Label2, Me.Label3, Me.Label4})
        Me.Name = "RptAgentCom"
        Me.Text = "Agent Commission Report"
    End Sub
End Class
