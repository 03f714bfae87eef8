Partial Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.MemoEdit2 = New DevExpress.XtraEditors.MemoEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CallNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComplaintCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReportDetailCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ServiceChargeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaymentByCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallRecdByCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewCallReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.EasyaccountDataSet1 = New Global.easyaccount.easyaccountDataSet1
        Me.CallMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TACallMain = New Global.easyaccount.easyaccountDataSet1TableAdapters.CallMainTableAdapter
        Me.CallMainDataGridView = New System.Windows.Forms.DataGridView
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DateEdit7 = New DevExpress.XtraEditors.DateEdit
        Me.CallNumberCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComplaintCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallReceivedByCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallTypeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ServiceEngineerCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReportIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton12, Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.ViewCallReportsToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem4})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Call Reports"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ViewCallReportsToolStripMenuItem.Name = "ViewCallReportsToolStripMenuItem"
        Me.ViewCallReportsToolStripMenuItem.Text = "View Call Reports"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Show"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "From"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "To"
        Me.ToolStripLabel3.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Refresh"
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Export Excel"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CallNoCol, Me.DateCol, Me.CustomerNameCol, Me.ComplaintCol, Me.ReportDetailCol, Me.ServiceChargeCol, Me.PaymentByCol, Me.CallRecdByCol, Me.CallTypeCol, Me.CallIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.CallMainDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CallNumberCol1, Me.CustomerNameCol1, Me.DateCol1, Me.ComplaintCol1, Me.CallReceivedByCol1, Me.CallTypeCol1, Me.ServiceEngineerCol1, Me.ReportIDCol1, Me.CallIDCol1, Me.CustomerIDCol1, Me.EmpIDCol1, Me.PlaceCol1, Me.LedgerIDCol1})
        Me.CallMainDataGridView.AllowUserToAddRows = False
        Me.CallMainDataGridView.AllowUserToDeleteRows = False
        Me.CallMainDataGridView.AutoGenerateColumns = False
        Me.CallMainDataGridView.DataSource = Me.CallMainBindingSource
        Me.CallMainBindingSource.DataMember = "CallMain"
        Me.CallMainBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.CallNoCol.Name = "CallNoCol"
        Me.CallNoCol.HeaderText = "Call No"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.CustomerNameCol.Name = "CustomerNameCol"
        Me.CustomerNameCol.HeaderText = "CustomerName"
        Me.ComplaintCol.Name = "ComplaintCol"
        Me.ComplaintCol.HeaderText = "Complaint"
        Me.ReportDetailCol.Name = "ReportDetailCol"
        Me.ReportDetailCol.HeaderText = "Report Detail"
        Me.ServiceChargeCol.Name = "ServiceChargeCol"
        Me.ServiceChargeCol.HeaderText = "Service Charge"
        Me.PaymentByCol.Name = "PaymentByCol"
        Me.PaymentByCol.HeaderText = "Payment By"
        Me.CallRecdByCol.Name = "CallRecdByCol"
        Me.CallRecdByCol.HeaderText = "Call Recd By"
        Me.CallTypeCol.Name = "CallTypeCol"
        Me.CallTypeCol.HeaderText = "Call Type"
        Me.CallIDCol.Name = "CallIDCol"
        Me.CallIDCol.HeaderText = "CallID"
        Me.CallNumberCol1.Name = "CallNumberCol1"
        Me.CallNumberCol1.HeaderText = "Call Number"
        Me.CallNumberCol1.DataPropertyName = "CallNumber"
        Me.CustomerNameCol1.Name = "CustomerNameCol1"
        Me.CustomerNameCol1.HeaderText = "Customer Name"
        Me.CustomerNameCol1.DataPropertyName = "CustomerName"
        Me.DateCol1.Name = "DateCol1"
        Me.DateCol1.HeaderText = "Date"
        Me.DateCol1.DataPropertyName = "Date"
        Me.ComplaintCol1.Name = "ComplaintCol1"
        Me.ComplaintCol1.HeaderText = "Complaint"
        Me.ComplaintCol1.DataPropertyName = "Complaint"
        Me.CallReceivedByCol1.Name = "CallReceivedByCol1"
        Me.CallReceivedByCol1.HeaderText = "Call Received By"
        Me.CallReceivedByCol1.DataPropertyName = "CallReceivedBy"
        Me.CallTypeCol1.Name = "CallTypeCol1"
        Me.CallTypeCol1.HeaderText = "Call Type"
        Me.CallTypeCol1.DataPropertyName = "CallType"
        Me.ServiceEngineerCol1.Name = "ServiceEngineerCol1"
        Me.ServiceEngineerCol1.HeaderText = "Service Engineer"
        Me.ServiceEngineerCol1.DataPropertyName = "ServiceEngineer"
        Me.ReportIDCol1.Name = "ReportIDCol1"
        Me.ReportIDCol1.HeaderText = "Report ID"
        Me.ReportIDCol1.DataPropertyName = "ReportID"
        Me.CallIDCol1.Name = "CallIDCol1"
        Me.CallIDCol1.HeaderText = "Call ID"
        Me.CallIDCol1.DataPropertyName = "CallID"
        Me.CustomerIDCol1.Name = "CustomerIDCol1"
        Me.CustomerIDCol1.HeaderText = "Customer ID"
        Me.CustomerIDCol1.DataPropertyName = "CustomerID"
        Me.EmpIDCol1.Name = "EmpIDCol1"
        Me.EmpIDCol1.HeaderText = "EmpID"
        Me.EmpIDCol1.DataPropertyName = "EmpID"
        Me.PlaceCol1.Name = "PlaceCol1"
        Me.PlaceCol1.HeaderText = "Place"
        Me.PlaceCol1.DataPropertyName = "Place"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.LedgerIDCol1.DataPropertyName = "LedgerID"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Satisfied"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Not Satisfied")})
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Single Phase"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Three Phase")})
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 783)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Location = New System.Drawing.Point(10, 338)
        Me.MemoEdit1.Size = New System.Drawing.Size(840, 180)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 48)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(430, 181)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "Call Status"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 25)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Call No"
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Location = New System.Drawing.Point(10, 181)
        Me.LabelControl13.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl13.Text = "Earth Status"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 25)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Call Date"
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(430, 103)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Report Date"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(220, 74)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(430, 51)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Place"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(640, 22)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 129)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "From Time"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 74)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(640, 48)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(220, 22)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(640, 126)
        Me.DateEdit4.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(220, 126)
        Me.DateEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(640, 100)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 103)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Service Engineer"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(430, 77)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Call Received By"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 77)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Call Type"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 51)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Customer Name"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(10, 207)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "Customer Report"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(430, 155)
        Me.LabelControl12.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl12.Text = "Phase"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(10, 155)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Power Source"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(430, 129)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "To Time"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(220, 204)
        Me.RadioGroup1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(430, 207)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Text = "Service Charge"
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(220, 152)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(640, 152)
        Me.RadioGroup2.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(220, 178)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Location = New System.Drawing.Point(10, 544)
        Me.MemoEdit2.Size = New System.Drawing.Size(840, 200)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(640, 178)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(640, 204)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 22)
        Me.GroupControl5.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton1.Text = "Save"
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(430, 282)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Properties.Caption = "Receipt"
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Location = New System.Drawing.Point(10, 22)
        Me.GroupControl11.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl11.Visible = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton6.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton6.Text = "Close"
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton4.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton4.Text = "Print"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Location = New System.Drawing.Point(430, 25)
        Me.TextBox2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 22)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 261)
        Me.GroupControl7.Visible = False
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Location = New System.Drawing.Point(227, 18)
        Me.DateEdit5.Size = New System.Drawing.Size(86, 20)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Location = New System.Drawing.Point(112, 18)
        Me.DateEdit6.Size = New System.Drawing.Size(86, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView3.Size = New System.Drawing.Size(820, 200)
        Me.CallMainDataGridView.Name = "CallMainDataGridView"
        Me.CallMainDataGridView.Location = New System.Drawing.Point(430, 22)
        Me.CallMainDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.CallMainDataGridView.Visible = False
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(10, 233)
        Me.LabelControl17.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl17.Text = "Service Ledger"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(220, 100)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Location = New System.Drawing.Point(430, 233)
        Me.LabelControl18.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl18.Text = "Payment By"
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(220, 230)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(10, 259)
        Me.LabelControl19.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Text = "Bank/Cash Ledger"
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(640, 230)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(430, 259)
        Me.LabelControl20.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Text = "Chq/DD Date"
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Location = New System.Drawing.Point(10, 524)
        Me.LabelControl23.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl23.Text = "Report Details"
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(10, 285)
        Me.LabelControl22.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl22.Text = "Bill No"
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(220, 256)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit7.Name = "DateEdit7"
        Me.DateEdit7.Location = New System.Drawing.Point(640, 256)
        Me.DateEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(220, 282)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Location = New System.Drawing.Point(10, 318)
        Me.LabelControl21.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl21.Text = "Complaint"
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.GroupControl11)
        Me.GroupControl1.Controls.Add(Me.GroupControl7)
        Me.GroupControl1.Controls.Add(Me.CallMainDataGridView)
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Controls.Add(Me.MemoEdit1)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.GroupControl1.Controls.Add(Me.TextEdit7)
        Me.GroupControl1.Controls.Add(Me.DateEdit4)
        Me.GroupControl1.Controls.Add(Me.DateEdit3)
        Me.GroupControl1.Controls.Add(Me.DateEdit2)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.RadioGroup2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl1.Controls.Add(Me.MemoEdit2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl23)
        Me.GroupControl1.Controls.Add(Me.LabelControl22)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl1.Controls.Add(Me.DateEdit7)
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.GroupControl1.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl11.Controls.Add(Me.SimpleButton6)
        Me.GroupControl11.Controls.Add(Me.SimpleButton4)
        Me.GroupControl11.Controls.Add(Me.TextBox2)
        Me.GroupControl7.Controls.Add(Me.DateEdit5)
        Me.GroupControl7.Controls.Add(Me.DateEdit6)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 859)
        Me.Name = "CallReport"
        Me.Text = "Call Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
