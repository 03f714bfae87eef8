Partial Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents NewLeaveApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents easyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents EmpMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAEmpMaster As easyaccount.easyaccountDataSetTableAdapters.EmpMasterTableAdapter
    Friend WithEvents EmpMasterDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DefaultLookAndFeel2 As DevExpress.LookAndFeel.DefaultLookAndFeel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.NewLeaveApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripLabel
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.easyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.EmpMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAEmpMaster = New easyaccount.easyaccountDataSetTableAdapters.EmpMasterTableAdapter
        Me.EmpMasterDataGridView = New System.Windows.Forms.DataGridView
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.DefaultLookAndFeel2 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.EmpNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssignCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReasonCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepartmentCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GradeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignationCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpTitleCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton4, Me.ToolStripLabel1})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewLeaveApplicationToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteApplicationToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.NewLeaveApplicationToolStripMenuItem.Name = "NewLeaveApplicationToolStripMenuItem"
        Me.NewLeaveApplicationToolStripMenuItem.Text = "New Leave Application"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.DeleteApplicationToolStripMenuItem.Name = "DeleteApplicationToolStripMenuItem"
        Me.DeleteApplicationToolStripMenuItem.Text = "Delete Application"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Find"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.AssignCol, Me.ReasonCol, Me.DaysCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.EmpMasterDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpNoCol, Me.EmpNameCol, Me.EmpCodeCol, Me.DepartmentCol, Me.GradeCol, Me.DesignationCol, Me.EmpTitleCol, Me.EmpIDCol})
        Me.EmpMasterDataGridView.AllowUserToAddRows = False
        Me.EmpMasterDataGridView.AllowUserToDeleteRows = False
        Me.EmpMasterDataGridView.AutoGenerateColumns = False
        Me.EmpMasterDataGridView.DataSource = Me.EmpMasterBindingSource
        Me.EmpMasterBindingSource.DataMember = "EmpMaster"
        Me.EmpMasterBindingSource.DataSource = Me.easyaccountDataSet
        Me.EmpNoCol.Name = "EmpNoCol"
        Me.EmpNoCol.HeaderText = "Emp No"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.AssignCol.Name = "AssignCol"
        Me.AssignCol.HeaderText = "Assign"
        Me.ReasonCol.Name = "ReasonCol"
        Me.ReasonCol.HeaderText = "Reason"
        Me.DaysCol.Name = "DaysCol"
        Me.DaysCol.HeaderText = "Days"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee Name"
        Me.EmpNameCol.DataPropertyName = "EmpName"
        Me.EmpCodeCol.Name = "EmpCodeCol"
        Me.EmpCodeCol.HeaderText = "Emp Code"
        Me.DepartmentCol.Name = "DepartmentCol"
        Me.DepartmentCol.HeaderText = "Department"
        Me.GradeCol.Name = "GradeCol"
        Me.GradeCol.HeaderText = "Grade"
        Me.DesignationCol.Name = "DesignationCol"
        Me.DesignationCol.HeaderText = "Designation"
        Me.EmpTitleCol.Name = "EmpTitleCol"
        Me.EmpTitleCol.HeaderText = "Emp Title"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.HeaderText = "EmpID"
        Me.EmpIDCol.DataPropertyName = "EmpID"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Full Day", "First Half", "Second Half"})
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 473)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl53.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl53.Text = "Application No"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Date"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Leave Type"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Employee Name"
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl27.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl27.Text = "Emp Code"
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl26.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl26.Text = "Title"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 267)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 473)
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
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Designation"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(220, 58)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Department"
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.EmpMasterDataGridView.Name = "EmpMasterDataGridView"
        Me.EmpMasterDataGridView.Location = New System.Drawing.Point(860, 55)
        Me.EmpMasterDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(220, 185)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 159)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(640, 159)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(640, 185)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Visible = False
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(220, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Grade"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(640, 81)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Remarks"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(430, 55)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.Visible = False
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(10, 519)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(840, 113)
        Me.LabelControl13.Name = "LabelControl13"
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(220, 5)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(430, 31)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Load"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(430, 8)
        Me.LabelControl12.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl12.Text = "Designation"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(10, 8)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Employee Name"
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(430, 107)
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(640, 5)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 34)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Department"
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(220, 31)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Name = "LabelControl10"
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(640, 31)
        Me.SimpleButton4.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton4.Text = "Clear"
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(220, 211)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(10, 214)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "Comments"
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(220, 237)
        Me.DateEdit3.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(640, 211)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(430, 237)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Properties.Caption = "Approved"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(430, 214)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "Approved By"
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(10, 240)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Text = "Approved On"
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.EmpMasterDataGridView)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.DateEdit2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl53)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl27)
        Me.Controls.Add(Me.LabelControl26)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.PopupContainerEdit1)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.DateEdit3)
        Me.Controls.Add(Me.ComboBoxEdit7)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton3)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl12)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl11)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl9)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton4)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(1280, 668)
        Me.Name = "LeaveAppL"
        Me.Text = "Leave Approval"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
