Partial Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    Friend WithEvents JobCardInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAJobCardInfo As easyaccount.easyaccountDataSet1TableAdapters.JobCardInfoTableAdapter
    Friend WithEvents JobCardInfoDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LotCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JobCompleteCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.JobCardInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAJobCardInfo = New easyaccount.easyaccountDataSet1TableAdapters.JobCardInfoTableAdapter
        Me.JobCardInfoDataGridView = New System.Windows.Forms.DataGridView
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyRefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LotCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobCompleteCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobCardIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyRefNoCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LotCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProcessCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecimalCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobCardIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton6, Me.ToolStripSeparator4})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.PrintProductionToolStripMenuItem, Me.DeleteProductionToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Exit"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.PrintProductionToolStripMenuItem.Name = "PrintProductionToolStripMenuItem"
        Me.PrintProductionToolStripMenuItem.Text = "Print Production"
        Me.DeleteProductionToolStripMenuItem.Name = "DeleteProductionToolStripMenuItem"
        Me.DeleteProductionToolStripMenuItem.Text = "Delete Production"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Refresh"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Export Excel"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.PartyRefNoCol, Me.LotCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.JobCompleteCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.UnitTypeCol, Me.DecPlaceCol, Me.ItemIDCol, Me.GodIDCol, Me.GodNameCol, Me.OldItemIDCol, Me.JobCardIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.JobCardInfoDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PartyRefNoCol1, Me.LotCol1, Me.ItemCodeCol1, Me.ItemNameCol1, Me.CustomerNameCol1, Me.ProcessCol1, Me.MainUnitCol1, Me.ItemIDCol1, Me.InnerUnitCol1, Me.UnitTypeCol1, Me.UnitNosCol1, Me.DecimalCol1, Me.LedgerIDCol1, Me.JobCardIDCol1})
        Me.JobCardInfoDataGridView.AllowUserToAddRows = False
        Me.JobCardInfoDataGridView.AllowUserToDeleteRows = False
        Me.JobCardInfoDataGridView.AutoGenerateColumns = False
        Me.JobCardInfoDataGridView.DataSource = Me.JobCardInfoBindingSource
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.JobCardInfoBindingSource.DataMember = "JobCardInfo"
        Me.JobCardInfoBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.HeaderText = "SlNo"
        Me.PartyRefNoCol.Name = "PartyRefNoCol"
        Me.PartyRefNoCol.HeaderText = "Party Ref No"
        Me.LotCol.Name = "LotCol"
        Me.LotCol.HeaderText = "Lot"
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.HeaderText = "Quantity"
        Me.QtyUnitCol.Name = "QtyUnitCol"
        Me.QtyUnitCol.HeaderText = "Unit"
        Me.JobCompleteCol.Name = "JobCompleteCol"
        Me.JobCompleteCol.HeaderText = "Job Complete"
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.InnerUnitCol.Name = "InnerUnitCol"
        Me.InnerUnitCol.HeaderText = "innerunit"
        Me.UnitNosCol.Name = "UnitNosCol"
        Me.UnitNosCol.HeaderText = "unitnos"
        Me.UnitTypeCol.Name = "UnitTypeCol"
        Me.UnitTypeCol.HeaderText = "UnitType"
        Me.DecPlaceCol.Name = "DecPlaceCol"
        Me.DecPlaceCol.HeaderText = "DecPlace"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.HeaderText = "GodID"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.HeaderText = "GodName"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.JobCardIDCol.Name = "JobCardIDCol"
        Me.JobCardIDCol.HeaderText = "Job Card ID"
        Me.PartyRefNoCol1.Name = "PartyRefNoCol1"
        Me.PartyRefNoCol1.HeaderText = "Party Ref No"
        Me.PartyRefNoCol1.DataPropertyName = "PartyRefNo"
        Me.LotCol1.Name = "LotCol1"
        Me.LotCol1.HeaderText = "Lot"
        Me.LotCol1.DataPropertyName = "Lot"
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.CustomerNameCol1.Name = "CustomerNameCol1"
        Me.CustomerNameCol1.HeaderText = "Customer Name"
        Me.CustomerNameCol1.DataPropertyName = "CustomerName"
        Me.ProcessCol1.Name = "ProcessCol1"
        Me.ProcessCol1.HeaderText = "Process"
        Me.ProcessCol1.DataPropertyName = "Process"
        Me.MainUnitCol1.Name = "MainUnitCol1"
        Me.MainUnitCol1.HeaderText = "Main Unit"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.InnerUnitCol1.Name = "InnerUnitCol1"
        Me.InnerUnitCol1.HeaderText = "Inner Unit"
        Me.UnitTypeCol1.Name = "UnitTypeCol1"
        Me.UnitTypeCol1.HeaderText = "Unit Type"
        Me.UnitNosCol1.Name = "UnitNosCol1"
        Me.UnitNosCol1.HeaderText = "Unit Nos"
        Me.DecimalCol1.Name = "DecimalCol1"
        Me.DecimalCol1.HeaderText = "Decimal"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.JobCardIDCol1.Name = "JobCardIDCol1"
        Me.JobCardIDCol1.HeaderText = "Job Card ID"
        Me.JobCardIDCol1.DataPropertyName = "JobCardID"
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.DataPropertyName = "GodownID"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 291)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 85)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl3.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton1.Text = "Save"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 55)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(10, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Visible = False
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Visible = False
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(640, 58)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 58)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Date"
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl5.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl5.Visible = False
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 81)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Visible = False
        Me.CheckEdit1.Properties.Caption = "Job Complete"
        Me.JobCardInfoDataGridView.Name = "JobCardInfoDataGridView"
        Me.JobCardInfoDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.JobCardInfoDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.JobCardInfoDataGridView.Visible = False
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(420, 25)
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(400, 200)
        Me.GodownMastDataGridView.Visible = False
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.JobCardInfoDataGridView)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit21)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 367)
        Me.Name = "DailyPro"
        Me.Text = "Production Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
