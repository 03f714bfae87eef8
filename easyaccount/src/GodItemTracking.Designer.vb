Partial Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVStockDetail As System.Windows.Forms.DataGridView
    Friend WithEvents BoxNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pricecol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DGVStockDetail = New System.Windows.Forms.DataGridView
        Me.BoxNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FromCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InQtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OutQtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OutUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalQtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pricecol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillRefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ScreenCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExportExcelToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem3})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Export Excel"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExportExcelToolStripMenuItem.Name = "ExportExcelToolStripMenuItem"
        Me.ExportExcelToolStripMenuItem.Text = "Export Excel"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Item Master"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.BillNoCol, Me.FromCol, Me.ToCol, Me.InQtyCol, Me.InUnitCol, Me.OutQtyCol, Me.OutUnitCol, Me.BalQtyCol, Me.BalUnitCol, Me.BillTypeCol, Me.pricecol, Me.CompNameCol, Me.BillRefNoCol, Me.CompIDCol, Me.VoucherNameCol, Me.GodIDCol, Me.ScreenCol})
        Me.DataGridView1.Columns.Add("partynamecol", "partyname")
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol, Me.ItemNameCol, Me.ItemIDCol})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DGVStockDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BoxNoCol, Me.QtyCol})
        Me.DGVStockDetail.AllowUserToAddRows = False
        Me.DGVStockDetail.AllowUserToDeleteRows = False
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemCodeCol.DataPropertyName = "ItemCode"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.ItemNameCol.DataPropertyName = "ItemName"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.ItemIDCol.DataPropertyName = "ItemID"
        Me.BoxNoCol.Name = "BoxNoCol"
        Me.BoxNoCol.HeaderText = "Box No"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.HeaderText = "Quantity"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.HeaderText = "Bill No"
        Me.FromCol.Name = "FromCol"
        Me.FromCol.HeaderText = "From"
        Me.ToCol.Name = "ToCol"
        Me.ToCol.HeaderText = "To"
        Me.InQtyCol.Name = "InQtyCol"
        Me.InQtyCol.HeaderText = "In Qty"
        Me.InUnitCol.Name = "InUnitCol"
        Me.InUnitCol.HeaderText = "In Unit"
        Me.OutQtyCol.Name = "OutQtyCol"
        Me.OutQtyCol.HeaderText = "Out Qty"
        Me.OutUnitCol.Name = "OutUnitCol"
        Me.OutUnitCol.HeaderText = "Out Unit"
        Me.BalQtyCol.Name = "BalQtyCol"
        Me.BalQtyCol.HeaderText = "Bal Qty"
        Me.BalUnitCol.Name = "BalUnitCol"
        Me.BalUnitCol.HeaderText = "Bal Unit"
        Me.BillTypeCol.Name = "BillTypeCol"
        Me.BillTypeCol.HeaderText = "Bill Type"
        Me.pricecol.Name = "pricecol"
        Me.pricecol.HeaderText = "Price"
        Me.CompNameCol.Name = "CompNameCol"
        Me.CompNameCol.HeaderText = "Company"
        Me.BillRefNoCol.Name = "BillRefNoCol"
        Me.BillRefNoCol.HeaderText = "Bill Ref No"
        Me.CompIDCol.Name = "CompIDCol"
        Me.CompIDCol.HeaderText = "Comp ID"
        Me.VoucherNameCol.Name = "VoucherNameCol"
        Me.VoucherNameCol.HeaderText = "VName"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.HeaderText = "GodID"
        Me.ScreenCol.Name = "ScreenCol"
        Me.ScreenCol.HeaderText = "Screen"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 343)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Godown"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 58)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "To Date"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "From Date"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(640, 55)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 55)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 137)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVItemMaster.Visible = False
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Item Name"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 55)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 20)
        Me.SimpleButton1.Visible = False
        Me.SimpleButton1.Text = "Show Stock Detail"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 231)
        Me.GroupControl2.Visible = False
        Me.DGVStockDetail.Name = "DGVStockDetail"
        Me.DGVStockDetail.Location = New System.Drawing.Point(10, 25)
        Me.DGVStockDetail.Size = New System.Drawing.Size(820, 200)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(430, 107)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Properties.Caption = "Price Including VAT"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(220, 81)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Item Code"
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.DateEdit2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl2.Controls.Add(Me.DGVStockDetail)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 419)
        Me.Name = "GodItemTracking"
        Me.Text = "Godown Item Stock Tracking"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
