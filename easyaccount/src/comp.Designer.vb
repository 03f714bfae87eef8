Partial Class comp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.Label31 = New System.Windows.Forms.Label
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DeleteCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompmastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.CompmastTableAdapter = New easyaccount.easyaccountDataSetTableAdapters.compmastTableAdapter
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.EmptryReturnDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Label29 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyToolStripMenuItem})
        Me.CompanyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.DeleteCompanyToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.CompanyToolStripMenuItem.Text = "Company"
        Me.NewToolStripMenuItem.Text = "New"
        Me.DeleteCompanyToolStripMenuItem.Text = "Delete Company"
        Me.ExitToolStripMenuItem1.Text = "Exit"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripButton3.Text = "Exit"
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.Label1.Location = New System.Drawing.Point(10, 31)
        Me.Label1.Size = New System.Drawing.Size(115, 17)
        Me.Label1.Text = "Company Name"
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.TextEdit1.Location = New System.Drawing.Point(130, 28)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.Label13.Location = New System.Drawing.Point(10, 57)
        Me.Label13.Size = New System.Drawing.Size(115, 17)
        Me.Label13.Text = "Short Name"
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.TextEdit6.Location = New System.Drawing.Point(130, 54)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.Label2.Location = New System.Drawing.Point(10, 83)
        Me.Label2.Size = New System.Drawing.Size(115, 17)
        Me.Label2.Text = "Street"
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.TextEdit2.Location = New System.Drawing.Point(130, 80)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.Label3.Location = New System.Drawing.Point(10, 109)
        Me.Label3.Size = New System.Drawing.Size(115, 17)
        Me.Label3.Text = "Area"
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.TextEdit3.Location = New System.Drawing.Point(130, 106)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.Label4.Location = New System.Drawing.Point(10, 135)
        Me.Label4.Size = New System.Drawing.Size(115, 17)
        Me.Label4.Text = "Place"
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.TextEdit4.Location = New System.Drawing.Point(130, 132)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.Label5.Location = New System.Drawing.Point(10, 161)
        Me.Label5.Size = New System.Drawing.Size(115, 17)
        Me.Label5.Text = "Pincode"
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.TextEdit5.Location = New System.Drawing.Point(130, 158)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.Label6.Location = New System.Drawing.Point(10, 187)
        Me.Label6.Size = New System.Drawing.Size(115, 17)
        Me.Label6.Text = "State"
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(130, 184)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.Label7.Location = New System.Drawing.Point(10, 213)
        Me.Label7.Size = New System.Drawing.Size(115, 17)
        Me.Label7.Text = "Country"
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit7)
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(130, 210)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.Label8.Location = New System.Drawing.Point(10, 239)
        Me.Label8.Size = New System.Drawing.Size(115, 17)
        Me.Label8.Text = "Phone"
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.TextEdit8.Location = New System.Drawing.Point(130, 236)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.Label9.Location = New System.Drawing.Point(10, 265)
        Me.Label9.Size = New System.Drawing.Size(115, 17)
        Me.Label9.Text = "Fax"
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.TextEdit9.Location = New System.Drawing.Point(130, 262)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.Label10.Location = New System.Drawing.Point(10, 291)
        Me.Label10.Size = New System.Drawing.Size(115, 17)
        Me.Label10.Text = "Mobile"
        Me.GroupControl1.Controls.Add(Me.TextEdit10)
        Me.TextEdit10.Location = New System.Drawing.Point(130, 288)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.Label11.Location = New System.Drawing.Point(10, 317)
        Me.Label11.Size = New System.Drawing.Size(115, 17)
        Me.Label11.Text = "Web"
        Me.GroupControl1.Controls.Add(Me.TextEdit11)
        Me.TextEdit11.Location = New System.Drawing.Point(130, 314)
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Controls.Add(Me.Label27)
        Me.Label27.Location = New System.Drawing.Point(10, 343)
        Me.Label27.Size = New System.Drawing.Size(115, 17)
        Me.Label27.Text = "E-Mail"
        Me.GroupControl1.Controls.Add(Me.TextEdit20)
        Me.TextEdit20.Location = New System.Drawing.Point(130, 340)
        Me.TextEdit20.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.Label19.Location = New System.Drawing.Point(10, 31)
        Me.Label19.Size = New System.Drawing.Size(115, 17)
        Me.Label19.Text = "Financial Year From"
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.DateEdit1.Location = New System.Drawing.Point(130, 28)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl2.Controls.Add(Me.Label30)
        Me.Label30.Location = New System.Drawing.Point(10, 57)
        Me.Label30.Size = New System.Drawing.Size(115, 17)
        Me.Label30.Text = "Financial Year To"
        Me.GroupControl2.Controls.Add(Me.DateEdit2)
        Me.DateEdit2.Location = New System.Drawing.Point(130, 54)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.Label21.Location = New System.Drawing.Point(10, 83)
        Me.Label21.Size = New System.Drawing.Size(115, 17)
        Me.Label21.Text = "Books Begin From"
        Me.GroupControl2.Controls.Add(Me.DateEdit3)
        Me.DateEdit3.Location = New System.Drawing.Point(130, 80)
        Me.DateEdit3.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl2.Controls.Add(Me.CheckEdit1)
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 106)
        Me.CheckEdit1.Size = New System.Drawing.Size(320, 22)
        Me.CheckEdit1.Properties.Caption = "Active"
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.CheckEdit3.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit3.Size = New System.Drawing.Size(320, 22)
        Me.CheckEdit3.Properties.Caption = "Enable VAT"
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.Label14.Location = New System.Drawing.Point(10, 57)
        Me.Label14.Size = New System.Drawing.Size(115, 17)
        Me.Label14.Text = "VAT Country"
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit1)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(130, 54)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Controls.Add(Me.Label15)
        Me.Label15.Location = New System.Drawing.Point(10, 83)
        Me.Label15.Size = New System.Drawing.Size(115, 17)
        Me.Label15.Text = "VAT State"
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(130, 80)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Controls.Add(Me.Label16)
        Me.Label16.Location = New System.Drawing.Point(10, 109)
        Me.Label16.Size = New System.Drawing.Size(115, 17)
        Me.Label16.Text = "TIN"
        Me.GroupControl3.Controls.Add(Me.TextEdit15)
        Me.TextEdit15.Location = New System.Drawing.Point(130, 106)
        Me.TextEdit15.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.Label28.Location = New System.Drawing.Point(10, 135)
        Me.Label28.Size = New System.Drawing.Size(115, 17)
        Me.Label28.Text = "CST"
        Me.GroupControl3.Controls.Add(Me.TextEdit21)
        Me.TextEdit21.Location = New System.Drawing.Point(130, 132)
        Me.TextEdit21.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.Label17.Location = New System.Drawing.Point(10, 161)
        Me.Label17.Size = New System.Drawing.Size(115, 17)
        Me.Label17.Text = "PAN"
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.TextEdit7.Location = New System.Drawing.Point(130, 158)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Controls.Add(Me.Label18)
        Me.Label18.Location = New System.Drawing.Point(10, 187)
        Me.Label18.Size = New System.Drawing.Size(115, 17)
        Me.Label18.Text = "TAN"
        Me.GroupControl3.Controls.Add(Me.TextEdit13)
        Me.TextEdit13.Location = New System.Drawing.Point(130, 184)
        Me.TextEdit13.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label22)
        Me.Label22.Location = New System.Drawing.Point(10, 31)
        Me.Label22.Size = New System.Drawing.Size(115, 17)
        Me.Label22.Text = "Currency Name"
        Me.GroupControl4.Controls.Add(Me.TextEdit12)
        Me.TextEdit12.Location = New System.Drawing.Point(130, 28)
        Me.TextEdit12.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label23)
        Me.Label23.Location = New System.Drawing.Point(10, 57)
        Me.Label23.Size = New System.Drawing.Size(115, 17)
        Me.Label23.Text = "Currency Symbol"
        Me.GroupControl4.Controls.Add(Me.TextEdit18)
        Me.TextEdit18.Location = New System.Drawing.Point(130, 54)
        Me.TextEdit18.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label24)
        Me.Label24.Location = New System.Drawing.Point(10, 83)
        Me.Label24.Size = New System.Drawing.Size(115, 17)
        Me.Label24.Text = "Decimal Symbol"
        Me.GroupControl4.Controls.Add(Me.TextEdit19)
        Me.TextEdit19.Location = New System.Drawing.Point(130, 80)
        Me.TextEdit19.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label25)
        Me.Label25.Location = New System.Drawing.Point(10, 109)
        Me.Label25.Size = New System.Drawing.Size(115, 17)
        Me.Label25.Text = "Digit Format"
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(130, 106)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.Label26.Location = New System.Drawing.Point(10, 135)
        Me.Label26.Size = New System.Drawing.Size(115, 17)
        Me.Label26.Text = "No. of Decimals"
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit4)
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(130, 132)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label31)
        Me.Label31.Location = New System.Drawing.Point(10, 161)
        Me.Label31.Size = New System.Drawing.Size(115, 17)
        Me.Label31.Text = "Date Format"
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(130, 158)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.CheckEdit2)
        Me.CheckEdit2.Location = New System.Drawing.Point(10, 184)
        Me.CheckEdit2.Size = New System.Drawing.Size(320, 22)
        Me.CheckEdit2.Properties.Caption = "Security"
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.Label12.Location = New System.Drawing.Point(10, 213)
        Me.Label12.Size = New System.Drawing.Size(115, 17)
        Me.Label12.Text = "Password"
        Me.GroupControl4.Controls.Add(Me.TextEdit16)
        Me.TextEdit16.Location = New System.Drawing.Point(130, 210)
        Me.TextEdit16.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label20)
        Me.Label20.Location = New System.Drawing.Point(10, 239)
        Me.Label20.Size = New System.Drawing.Size(115, 17)
        Me.Label20.Text = "Confirm Password"
        Me.GroupControl4.Controls.Add(Me.TextEdit17)
        Me.TextEdit17.Location = New System.Drawing.Point(130, 236)
        Me.TextEdit17.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Controls.Add(Me.Label29)
        Me.Label29.Location = New System.Drawing.Point(10, 262)
        Me.Label29.Size = New System.Drawing.Size(320, 22)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 28)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 25)
        Me.SimpleButton1.Text = "Save"
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.SimpleButton2.Location = New System.Drawing.Point(120, 28)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 25)
        Me.SimpleButton2.Text = "Cancel"
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl1.Size = New System.Drawing.Size(350, 375)
        Me.GroupControl1.Text = "Company Details"
        Me.Controls.Add(Me.GroupControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(370, 55)
        Me.GroupControl2.Size = New System.Drawing.Size(350, 135)
        Me.GroupControl2.Text = "Financial Year"
        Me.Controls.Add(Me.GroupControl3)
        Me.GroupControl3.Location = New System.Drawing.Point(370, 195)
        Me.GroupControl3.Size = New System.Drawing.Size(350, 215)
        Me.GroupControl3.Text = "Tax Details"
        Me.Controls.Add(Me.GroupControl4)
        Me.GroupControl4.Location = New System.Drawing.Point(730, 55)
        Me.GroupControl4.Size = New System.Drawing.Size(350, 290)
        Me.GroupControl4.Text = "Currency & Format"
        Me.Controls.Add(Me.GroupControl5)
        Me.GroupControl5.Location = New System.Drawing.Point(730, 350)
        Me.GroupControl5.Size = New System.Drawing.Size(350, 65)
        Me.GroupControl5.Text = "Save Company"
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"0.00", "0.000"})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"dd/MM/yyyy", "MM/dd/yyyy", "yyyy/MM/dd"})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"India"})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"India"})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Tamil Nadu", "Kerala", "Karnataka", "Andhra Pradesh", "Maharashtra", "Delhi"})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"Tamil Nadu", "Kerala", "Karnataka", "Andhra Pradesh", "Maharashtra", "Delhi"})
        Me.TextEdit16.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit17.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit16.Visible = False
        Me.TextEdit17.Visible = False
        Me.Label12.Visible = False
        Me.Label20.Visible = False
        Me.GroupControl5.Visible = False
        Me.CheckEdit1.Checked = True
        Me.Timer1.Interval = 500
        Me.CompmastBindingSource.DataMember = "compmast"
        Me.CompmastBindingSource.DataSource = Me.EasyaccountDataSet
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.CompmastTableAdapter.ClearBeforeFill = True
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.GroupControl5.Name = "GroupControl5"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit1.Name = "DateEdit1"
        Me.Label13.Name = "Label13"
        Me.TextEdit6.Name = "TextEdit6"
        Me.Label19.Name = "Label19"
        Me.Label30.Name = "Label30"
        Me.Label21.Name = "Label21"
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit7.Name = "TextEdit7"
        Me.Label31.Name = "Label31"
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.CompanyToolStripMenuItem.Name = "CompanyToolStripMenuItem"
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.DeleteCompanyToolStripMenuItem.Name = "DeleteCompanyToolStripMenuItem"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl4.Name = "GroupControl4"
        Me.Label20.Name = "Label20"
        Me.Label12.Name = "Label12"
        Me.GroupControl2.Name = "GroupControl2"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.Label17.Name = "Label17"
        Me.Label16.Name = "Label16"
        Me.Label18.Name = "Label18"
        Me.GroupControl3.Name = "GroupControl3"
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit1.Name = "TextEdit1"
        Me.Label25.Name = "Label25"
        Me.Label24.Name = "Label24"
        Me.Label23.Name = "Label23"
        Me.Label22.Name = "Label22"
        Me.Label15.Name = "Label15"
        Me.Label14.Name = "Label14"
        Me.Label11.Name = "Label11"
        Me.Label10.Name = "Label10"
        Me.Label9.Name = "Label9"
        Me.Label8.Name = "Label8"
        Me.Label7.Name = "Label7"
        Me.Label6.Name = "Label6"
        Me.Label5.Name = "Label5"
        Me.Label4.Name = "Label4"
        Me.Label3.Name = "Label3"
        Me.Label2.Name = "Label2"
        Me.Label1.Name = "Label1"
        Me.Label26.Name = "Label26"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit18.Name = "TextEdit18"
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.Label27.Name = "Label27"
        Me.TextEdit20.Name = "TextEdit20"
        Me.Label28.Name = "Label28"
        Me.TextEdit21.Name = "TextEdit21"
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.Label29.Name = "Label29"
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(1090, 450)
        Me.KeyPreview = True
        Me.Text = "Company Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DeleteCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompmastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents CompmastTableAdapter As easyaccount.easyaccountDataSetTableAdapters.compmastTableAdapter
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents EmptryReturnDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
