Partial Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabMultiple As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabSingle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVFullAttendance As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DGVDayAttendance As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteAttendanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CompCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _16 As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabSingle = New DevExpress.XtraTab.XtraTabPage
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.TabMultiple = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DGVFullAttendance = New System.Windows.Forms.DataGridView
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.DGVDayAttendance = New System.Windows.Forms.DataGridView
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteAttendanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.CompCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.CompanyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignationCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AttendanceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OutCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CommentsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsPaidCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaidIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LeaveAppIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dayscol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TourNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripLabel1, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit1), Me.ToolStripButton2, Me.ToolStripSeparator2, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit2), Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton4, Me.ToolStripSeparator4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripSeparator5, Me.ToolStripLabel2, New System.Windows.Forms.ToolStripControlHost(Me.ComboBoxEdit3)})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteAttendanceToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Month"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Monthly"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Load Day"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Delete"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.DeleteAttendanceToolStripMenuItem.Name = "DeleteAttendanceToolStripMenuItem"
        Me.DeleteAttendanceToolStripMenuItem.Text = "Delete Attendance"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Leave Application"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Tour Info"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "Find Employee"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Find Employee"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Load Day"
        Me.DGVFullAttendance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CompCol, Me.EmpNameCol, Me.DesignCol, Me._1, Me._2, Me._3, Me._4, Me._5, Me._6, Me._7, Me._8, Me._9, Me._10, Me._11, Me._12, Me._13, Me._14, Me._15, Me._16, Me._17, Me._18, Me._19, Me._20, Me._21, Me._22, Me._23, Me._24, Me._25, Me._26, Me._27, Me._28, Me._29, Me._30})
        Me.DGVFullAttendance.AllowUserToAddRows = False
        Me.DGVFullAttendance.AllowUserToDeleteRows = False
        Me.DGVDayAttendance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CompanyCol, Me.EmpCodeCol, Me.EmpCol, Me.DesignationCol, Me.AttendanceCol, Me.InCol, Me.OutCol, Me.CommentsCol, Me.EmpIDCol, Me.CompIDCol, Me.IsPaidCol, Me.PaidIDCol, Me.LeaveAppIDCol, Me.SlNoCol, Me.Dayscol, Me.TourNoCol})
        Me.DGVDayAttendance.AllowUserToAddRows = False
        Me.DGVDayAttendance.AllowUserToDeleteRows = False
        Me.CompCol.Name = "CompCol"
        Me.CompCol.HeaderText = "Company"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee Name"
        Me.DesignCol.Name = "DesignCol"
        Me.DesignCol.HeaderText = "Designation"
        Me._1.Name = "_1"
        Me._1.HeaderText = "1"
        Me._2.Name = "_2"
        Me._2.HeaderText = "2"
        Me._3.Name = "_3"
        Me._3.HeaderText = "3"
        Me._4.Name = "_4"
        Me._4.HeaderText = "4"
        Me._5.Name = "_5"
        Me._5.HeaderText = "5"
        Me._6.Name = "_6"
        Me._6.HeaderText = "6"
        Me._7.Name = "_7"
        Me._7.HeaderText = "7"
        Me._8.Name = "_8"
        Me._8.HeaderText = "8"
        Me._9.Name = "_9"
        Me._9.HeaderText = "9"
        Me._10.Name = "_10"
        Me._10.HeaderText = "10"
        Me._11.Name = "_11"
        Me._11.HeaderText = "11"
        Me._12.Name = "_12"
        Me._12.HeaderText = "12"
        Me._13.Name = "_13"
        Me._13.HeaderText = "_13"
        Me._14.Name = "_14"
        Me._14.HeaderText = "_14"
        Me._15.Name = "_15"
        Me._15.HeaderText = "_15"
        Me._16.Name = "_16"
        Me._16.HeaderText = "_16"
        Me._17.Name = "_17"
        Me._17.HeaderText = "_17"
        Me._18.Name = "_18"
        Me._18.HeaderText = "_18"
        Me._19.Name = "_19"
        Me._19.HeaderText = "_19"
        Me._20.Name = "_20"
        Me._20.HeaderText = "_20"
        Me._21.Name = "_21"
        Me._21.HeaderText = "_21"
        Me._22.Name = "_22"
        Me._22.HeaderText = "_22"
        Me._23.Name = "_23"
        Me._23.HeaderText = "_23"
        Me._24.Name = "_24"
        Me._24.HeaderText = "_24"
        Me._25.Name = "_25"
        Me._25.HeaderText = "_25"
        Me._26.Name = "_26"
        Me._26.HeaderText = "_26"
        Me._27.Name = "_27"
        Me._27.HeaderText = "_27"
        Me._28.Name = "_28"
        Me._28.HeaderText = "_28"
        Me._29.Name = "_29"
        Me._29.HeaderText = "_29"
        Me._30.Name = "_30"
        Me._30.HeaderText = "_30"
        Me.CompanyCol.Name = "CompanyCol"
        Me.CompanyCol.HeaderText = "Company"
        Me.EmpCodeCol.Name = "EmpCodeCol"
        Me.EmpCodeCol.HeaderText = "Emp Code"
        Me.EmpCol.Name = "EmpCol"
        Me.EmpCol.HeaderText = "Emp"
        Me.DesignationCol.Name = "DesignationCol"
        Me.DesignationCol.HeaderText = "Designation"
        Me.AttendanceCol.Name = "AttendanceCol"
        Me.AttendanceCol.HeaderText = "Attendance"
        Me.InCol.Name = "InCol"
        Me.InCol.HeaderText = "In Time"
        Me.OutCol.Name = "OutCol"
        Me.OutCol.HeaderText = "Out Time"
        Me.CommentsCol.Name = "CommentsCol"
        Me.CommentsCol.HeaderText = "Comments"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.HeaderText = "EmpID"
        Me.CompIDCol.Name = "CompIDCol"
        Me.CompIDCol.HeaderText = "Comp ID"
        Me.IsPaidCol.Name = "IsPaidCol"
        Me.IsPaidCol.HeaderText = "Is Paid"
        Me.PaidIDCol.Name = "PaidIDCol"
        Me.PaidIDCol.HeaderText = "PaidID"
        Me.LeaveAppIDCol.Name = "LeaveAppIDCol"
        Me.LeaveAppIDCol.HeaderText = "LeaveAppID"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.HeaderText = "SlNo"
        Me.Dayscol.Name = "Dayscol"
        Me.Dayscol.HeaderText = "Days"
        Me.TourNoCol.Name = "TourNoCol"
        Me.TourNoCol.HeaderText = "TourNo"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"First Half", "Second Half", "Leave", "Absent", "Tour"})
        Me.TabSingle.Name = "TabSingle"
        Me.TabSingle.Location = New System.Drawing.Point(10, 5)
        Me.TabSingle.Size = New System.Drawing.Size(820, 242)
        Me.TabSingle.Text = "Daily Attendance"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 163)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Location = New System.Drawing.Point(10, 209)
        Me.XtraTabControl1.Size = New System.Drawing.Size(910, 501)
        Me.TabMultiple.Name = "TabMultiple"
        Me.TabMultiple.Location = New System.Drawing.Point(10, 253)
        Me.TabMultiple.Size = New System.Drawing.Size(820, 242)
        Me.TabMultiple.Text = "Monthly Attendance"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 5)
        Me.GroupControl2.Size = New System.Drawing.Size(800, 231)
        Me.DGVFullAttendance.Name = "DGVFullAttendance"
        Me.DGVFullAttendance.Location = New System.Drawing.Point(10, 25)
        Me.DGVFullAttendance.Size = New System.Drawing.Size(780, 200)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 5)
        Me.GroupControl3.Size = New System.Drawing.Size(890, 231)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.DGVDayAttendance.Name = "DGVDayAttendance"
        Me.DGVDayAttendance.Location = New System.Drawing.Point(10, 25)
        Me.DGVDayAttendance.Size = New System.Drawing.Size(870, 200)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 25)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Visible = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 55)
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
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(430, 25)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(10, 51)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Visible = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 107)
        Me.GroupControl4.Visible = False
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(430, 28)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Leave Application No"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 54)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Leave Type"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 54)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Leave Reason"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 80)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Approved By"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 80)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Is Leave Approved"
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(640, 80)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(220, 54)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(640, 28)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(220, 28)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(220, 77)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(640, 54)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Employee Name"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(430, 133)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Print"
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(130, 20)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Location = New System.Drawing.Point(10, 55)
        Me.ProgressBarControl1.Size = New System.Drawing.Size(200, 20)
        Me.ProgressBarControl1.Visible = False
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.GroupControl4.Controls.Add(Me.LabelControl1)
        Me.GroupControl4.Controls.Add(Me.LabelControl3)
        Me.GroupControl4.Controls.Add(Me.LabelControl2)
        Me.GroupControl4.Controls.Add(Me.LabelControl5)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.Label1)
        Me.GroupControl4.Controls.Add(Me.CheckEdit1)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.TabSingle.Controls.Add(Me.GroupControl3)
        Me.XtraTabControl1.TabPages.Add(Me.TabSingle)
        Me.XtraTabControl1.TabPages.Add(Me.TabMultiple)
        Me.TabMultiple.Controls.Add(Me.GroupControl2)
        Me.GroupControl2.Controls.Add(Me.DGVFullAttendance)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl3.Controls.Add(Me.TextEdit2)
        Me.GroupControl3.Controls.Add(Me.TextEdit3)
        Me.GroupControl3.Controls.Add(Me.DGVDayAttendance)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(1190, 746)
        Me.Name = "Attendance"
        Me.Text = "Attendance Time Sheet"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
