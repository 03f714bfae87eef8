' Builds the customer statement form's layout. InitializeComponent creates each control, sets its
' position and text, and nests it in one of three group controls before adding the groups and
' strips to the form. Customer options sit in GroupControl1 and the statement view in
' GroupControl2. The print preview is GroupControl3, which starts hidden and covers the whole
' client area. The Print Details handler reads the radio groups and the check box set up here,
' then fills TextBox2 inside that preview.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Receives the statement text built by the Print Details handler, which then writes the same
    ''' text to LBText.txt in the temp folder.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Starts hidden inside GroupControl2, and the Print Details handler sets it hidden again
    ''' before showing the preview.
    ''' </summary>
    Friend WithEvents DGVPendBills As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Index 0, Statement, sends the Print Details handler down the text path. Index 1, Pending
    ''' Bills, takes the grid path instead.
    ''' </summary>
    Friend WithEvents RadioGroup4 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecdAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AgentCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' BillIDCol and AgentIDCol are hidden, so each row can carry these IDs without showing them.
    ''' </summary>
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AgentIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These six columns belong to DataGridView1 and repeat headers used in DGVPendBills; the
    ''' trailing 1 keeps the field names apart.
    ''' </summary>
    Friend WithEvents BillNoCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDateCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecdAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' When checked, the text statement follows each pending bill with its item lines.
    ''' </summary>
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Each new instance starts them at
    ''' 0.
    ''' </summary>
    Dim LedgerID As Integer = 0
    Dim AgentID As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does. Code added to this constructor that touches a control belongs after that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects
        ' must not be touched then. The Nothing check covers a form whose components container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the window handle and child controls are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.CheckedListBoxControl1 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DosPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.DGVPendBills = New System.Windows.Forms.DataGridView
        Me.RadioGroup4 = New DevExpress.XtraEditors.RadioGroup
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecdAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DueDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AgentCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LineCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AgentIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillDateCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmtCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecdAmtCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalAmtCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DueDaysCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.SuspendLayout()
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton5})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(0, 52)
        Me.GroupControl1.Size = New System.Drawing.Size(260, 400)
        Me.GroupControl1.Text = "Customers"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 24)
        Me.RadioGroup1.Size = New System.Drawing.Size(240, 130)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "All Customers"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Linewise"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Line"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Place"), New DevExpress.XtraEditors.Controls.RadioGroupItem(4, "Agentwise"), New DevExpress.XtraEditors.Controls.RadioGroupItem(5, "Agent")})
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(8, 212)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(240, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(8, 186)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(240, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(8, 160)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(240, 20)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(468, 52)
        Me.GroupControl2.Size = New System.Drawing.Size(390, 520)
        Me.GroupControl2.Text = "Statement"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 354)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Show"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(84, 238)
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(8, 512)
        Me.LabelControl10.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(8, 408)
        Me.LabelControl3.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl3.Text = "Closing"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(8, 278)
        Me.LabelControl2.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl2.Text = "Letter"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 238)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Date"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 24)
        Me.TextBox1.Size = New System.Drawing.Size(370, 60)
        Me.TextBox1.Multiline = True
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 116)
        Me.DataGridView1.Size = New System.Drawing.Size(370, 150)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BillNoCol1, Me.BillDateCol1, Me.BillAmtCol1, Me.RecdAmtCol1, Me.BalAmtCol1, Me.DueDaysCol1})
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(84, 512)
        Me.LabelControl11.Size = New System.Drawing.Size(70, 20)
        Me.CheckedListBoxControl1.Name = "CheckedListBoxControl1"
        Me.CheckedListBoxControl1.Location = New System.Drawing.Point(264, 52)
        Me.CheckedListBoxControl1.Size = New System.Drawing.Size(200, 440)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(264, 496)
        Me.RadioGroup2.Size = New System.Drawing.Size(200, 76)
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Select All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Select None"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Invert")})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Exit"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(8, 382)
        Me.TextEdit4.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(8, 356)
        Me.TextEdit3.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(8, 330)
        Me.TextEdit2.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(8, 304)
        Me.TextEdit1.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(8, 434)
        Me.TextEdit5.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(8, 460)
        Me.TextEdit6.Size = New System.Drawing.Size(370, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(8, 486)
        Me.TextEdit7.Size = New System.Drawing.Size(370, 20)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.DosPrintToolStripMenuItem, Me.ExportWordToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "&Refresh"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.DosPrintToolStripMenuItem.Name = "DosPrintToolStripMenuItem"
        Me.DosPrintToolStripMenuItem.Text = "&Dos Print"
        Me.ExportWordToolStripMenuItem.Name = "ExportWordToolStripMenuItem"
        Me.ExportWordToolStripMenuItem.Text = "Export &Word"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Location = New System.Drawing.Point(8, 296)
        Me.RadioGroup3.Size = New System.Drawing.Size(240, 26)
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Selected")})
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Size = New System.Drawing.Size(861, 580)
        Me.GroupControl3.Text = "Print Preview"
        Me.GroupControl3.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(104, 24)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Close"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Location = New System.Drawing.Point(8, 56)
        Me.TextBox2.Size = New System.Drawing.Size(845, 500)
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton4.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton4.Text = "&Print"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(84, 96)
        Me.LabelControl5.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(8, 96)
        Me.LabelControl4.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl4.Text = "Balance :"
        Me.DGVPendBills.Name = "DGVPendBills"
        Me.DGVPendBills.Location = New System.Drawing.Point(2, 22)
        Me.DGVPendBills.Size = New System.Drawing.Size(386, 496)
        Me.DGVPendBills.AllowUserToAddRows = False
        Me.DGVPendBills.ReadOnly = True
        Me.DGVPendBills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BillNoCol, Me.BillDateCol, Me.CustomerNameCol, Me.BillAmtCol, Me.RecdAmtCol, Me.BalAmtCol, Me.DueDaysCol, Me.AgentCol, Me.LineCol, Me.BillIDCol, Me.AgentIDCol})
        Me.DGVPendBills.Visible = False
        Me.RadioGroup4.Name = "RadioGroup4"
        Me.RadioGroup4.Location = New System.Drawing.Point(8, 264)
        Me.RadioGroup4.Size = New System.Drawing.Size(240, 26)
        Me.RadioGroup4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Statement"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Pending Bills")})
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Export Excel"
        Me.ToolStripButton3.Visible = False
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.HeaderText = "Bill No"
        Me.BillDateCol.Name = "BillDateCol"
        Me.BillDateCol.HeaderText = "Date"
        Me.CustomerNameCol.Name = "CustomerNameCol"
        Me.CustomerNameCol.HeaderText = "Customer"
        Me.BillAmtCol.Name = "BillAmtCol"
        Me.BillAmtCol.HeaderText = "Bill Amt"
        Me.RecdAmtCol.Name = "RecdAmtCol"
        Me.RecdAmtCol.HeaderText = "Recd Amt"
        Me.BalAmtCol.Name = "BalAmtCol"
        Me.BalAmtCol.HeaderText = "Balance"
        Me.DueDaysCol.Name = "DueDaysCol"
        Me.DueDaysCol.HeaderText = "Due"
        Me.AgentCol.Name = "AgentCol"
        Me.AgentCol.HeaderText = "Agent"
        Me.LineCol.Name = "LineCol"
        Me.LineCol.HeaderText = "Line"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.Visible = False
        Me.AgentIDCol.Name = "AgentIDCol"
        Me.AgentIDCol.Visible = False
        Me.BillNoCol1.Name = "BillNoCol1"
        Me.BillNoCol1.HeaderText = "Bill No"
        Me.BillDateCol1.Name = "BillDateCol1"
        Me.BillDateCol1.HeaderText = "Date"
        Me.BillAmtCol1.Name = "BillAmtCol1"
        Me.BillAmtCol1.HeaderText = "Bill Amt"
        Me.RecdAmtCol1.Name = "RecdAmtCol1"
        Me.RecdAmtCol1.HeaderText = "Recd Amt"
        Me.BalAmtCol1.Name = "BalAmtCol1"
        Me.BalAmtCol1.HeaderText = "Balance"
        Me.DueDaysCol1.Name = "DueDaysCol1"
        Me.DueDaysCol1.HeaderText = "Due"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Print Details"
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(8, 328)
        Me.CheckEdit1.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit1.Text = "Bill Details"
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.CheckedListBoxControl1)
        Me.Controls.Add(Me.RadioGroup2)
        Me.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.RadioGroup4)
        Me.GroupControl1.Controls.Add(Me.RadioGroup3)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.DGVPendBills)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.DataGridView1)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.TextEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.TextEdit7)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.SimpleButton4)
        Me.GroupControl3.Controls.Add(Me.SimpleButton3)
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(861, 600)
        Me.Name = "CustStatement"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
