<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CallRegister
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TransportCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewCallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.TransportCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DueDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton8})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCallToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewCallToolStripMenuItem.Name = "NewCallToolStripMenuItem"
        Me.NewCallToolStripMenuItem.Text = "New Call"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Item Master"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Ledger Master"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Calls"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Refresh"
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(430, 1, 0, 2)
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Export Excel"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TransportCol, Me.DiscountCol, Me.PriceGroupCol, Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.DueDaysCol})
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.DataGridView3.Columns.Add("callnocol", "callno")
        Me.DataGridView3.Columns.Add("datecol", "date")
        Me.DataGridView3.Columns.Add("customernamecol", "customername")
        Me.DataGridView3.Columns.Add("complaintcol", "complaint")
        Me.DataGridView3.Columns.Add("callrecdbycol", "callrecdby")
        Me.DataGridView3.Columns.Add("calltypecol", "calltype")
        Me.DataGridView3.Columns.Add("materialcol", "material")
        Me.DataGridView3.Columns.Add("callidcol", "callid")
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.Add("slnocol1", "slno")
        Me.DataGridView1.Columns.Add("materialnamecol1", "materialname")
        Me.DataGridView1.Columns.Add("qtycol1", "qty")
        Me.DataGridView1.Columns.Add("descriptioncol1", "description")
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.TransportCol.Name = "TransportCol"
        Me.TransportCol.HeaderText = "Transport"
        Me.TransportCol.DataPropertyName = "Transport"
        Me.DiscountCol.Name = "DiscountCol"
        Me.DiscountCol.HeaderText = "Discount"
        Me.DiscountCol.DataPropertyName = "Discount"
        Me.PriceGroupCol.Name = "PriceGroupCol"
        Me.PriceGroupCol.HeaderText = "PriceGroup"
        Me.PriceGroupCol.DataPropertyName = "PriceGroup"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.HeaderText = "Customer Name"
        Me.NameCol.DataPropertyName = "Name"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.HeaderText = "Place"
        Me.PlaceCol.DataPropertyName = "Place"
        Me.StreetCol.Name = "StreetCol"
        Me.StreetCol.HeaderText = "Street"
        Me.StreetCol.DataPropertyName = "Street"
        Me.AreaCol.Name = "AreaCol"
        Me.AreaCol.HeaderText = "Area"
        Me.AreaCol.DataPropertyName = "Area"
        Me.PincodeCol.Name = "PincodeCol"
        Me.PincodeCol.HeaderText = "Pincode"
        Me.PincodeCol.DataPropertyName = "Pincode"
        Me.PartyIDCol.Name = "PartyIDCol"
        Me.PartyIDCol.HeaderText = "PartyID"
        Me.PartyIDCol.DataPropertyName = "PartyID"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.HeaderText = "LedgerID"
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.DueDaysCol.Name = "DueDaysCol"
        Me.DueDaysCol.HeaderText = "DueDays"
        Me.DueDaysCol.DataPropertyName = "DueDays"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 601)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Call No"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Date"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 395)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Complaint"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(430, 133)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(220, 162)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Call Received By"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Place / Area / Street"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Customer Name"
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Pincode"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(430, 159)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Call Type"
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
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(640, 81)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 261)
        Me.GroupControl7.Visible = False
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(10, 25)
        Me.DateEdit4.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(220, 25)
        Me.DateEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView3.Size = New System.Drawing.Size(820, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(220, 58)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(640, 159)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Properties.Caption = "Material Received"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 189)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit9.Visible = False
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Visible = False
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Visible = False
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Location = New System.Drawing.Point(10, 415)
        Me.MemoEdit1.Size = New System.Drawing.Size(840, 180)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl7)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.GroupControl1.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.DataGridView1)
        Me.GroupControl1.Controls.Add(Me.MemoEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl7.Controls.Add(Me.DateEdit4)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 677)
        Me.Name = "CallRegister"
        Me.Text = "Call Register"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
