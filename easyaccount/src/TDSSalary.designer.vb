Partial Class TDSSalary
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewTDSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTDSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TDSPayeeListQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TATDSPayeeListQuery As easyaccount.easyaccountDataSetTableAdapters.TDSPayeeListQueryTableAdapter
    Friend WithEvents TDSPayeeListQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TDSCatQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TATDSCatQuery As easyaccount.easyaccountDataSetTableAdapters.TDSCatQueryTableAdapter
    Friend WithEvents TDSCatQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TDSCatCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewTDSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTDSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TDSPayeeListQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TATDSPayeeListQuery = New easyaccount.easyaccountDataSetTableAdapters.TDSPayeeListQueryTableAdapter
        Me.TDSPayeeListQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.TDSCatQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TATDSCatQuery = New easyaccount.easyaccountDataSetTableAdapters.TDSCatQueryTableAdapter
        Me.TDSCatQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.TDSCatCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaymentCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TDSSalaryListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TATDSSalaryList = New easyaccount.easyaccountDataSetTableAdapters.TDSSalaryListTableAdapter
        Me.TDSSalaryListDataGridView = New System.Windows.Forms.DataGridView
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.FromSalaryCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToSalaryCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FixAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayeeCatCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSCatCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayeeIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SurchargeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EduCessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SHECessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTDSPayeeToolStripMenuItem, Me.DeleteTDSPayeeToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExiToolStripMenuItem})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewTDSPayeeToolStripMenuItem.Name = "NewTDSPayeeToolStripMenuItem"
        Me.NewTDSPayeeToolStripMenuItem.Text = "New TDS Payee"
        Me.DeleteTDSPayeeToolStripMenuItem.Name = "DeleteTDSPayeeToolStripMenuItem"
        Me.DeleteTDSPayeeToolStripMenuItem.Text = "Delete TDS Payee"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExiToolStripMenuItem.Name = "ExiToolStripMenuItem"
        Me.ExiToolStripMenuItem.Text = "Exi"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.TDSPayeeListQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PayeeCatCol, Me.TDSCatCol, Me.PayeeIDCol, Me.TDSIDCol, Me.SurchargeCol, Me.EduCessCol, Me.SHECessCol})
        Me.TDSPayeeListQueryDataGridView.AllowUserToAddRows = False
        Me.TDSPayeeListQueryDataGridView.AllowUserToDeleteRows = False
        Me.TDSPayeeListQueryDataGridView.AutoGenerateColumns = False
        Me.TDSPayeeListQueryDataGridView.DataSource = Me.TDSPayeeListQueryBindingSource
        Me.TDSCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TDSCatCol1, Me.SectionCodeCol1, Me.PaymentCodeCol1, Me.TDSIDCol1})
        Me.TDSCatQueryDataGridView.AllowUserToAddRows = False
        Me.TDSCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.TDSCatQueryDataGridView.AutoGenerateColumns = False
        Me.TDSCatQueryDataGridView.DataSource = Me.TDSCatQueryBindingSource
        Me.TDSSalaryListDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FromSalaryCol, Me.ToSalaryCol, Me.FixAmountCol, Me.TDSPerCol})
        Me.TDSSalaryListDataGridView.AllowUserToAddRows = False
        Me.TDSSalaryListDataGridView.AllowUserToDeleteRows = False
        Me.TDSPayeeListQueryBindingSource.DataMember = "TDSPayeeListQuery"
        Me.TDSPayeeListQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.TDSCatQueryBindingSource.DataMember = "TDSCatQuery"
        Me.TDSCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.TDSSalaryListBindingSource.DataMember = "TDSSalaryList"
        Me.TDSSalaryListBindingSource.DataSource = Me.EasyaccountDataSet
        Me.TDSCatCol1.Name = "TDSCatCol1"
        Me.TDSCatCol1.HeaderText = "TDS Category"
        Me.TDSCatCol1.DataPropertyName = "TDSCat"
        Me.SectionCodeCol1.Name = "SectionCodeCol1"
        Me.SectionCodeCol1.HeaderText = "Section Code"
        Me.SectionCodeCol1.DataPropertyName = "SectionCode"
        Me.PaymentCodeCol1.Name = "PaymentCodeCol1"
        Me.PaymentCodeCol1.HeaderText = "Payment Code"
        Me.PaymentCodeCol1.DataPropertyName = "PaymentCode"
        Me.TDSIDCol1.Name = "TDSIDCol1"
        Me.TDSIDCol1.HeaderText = "TDSID"
        Me.TDSIDCol1.DataPropertyName = "TDSID"
        Me.FromSalaryCol.Name = "FromSalaryCol"
        Me.FromSalaryCol.HeaderText = "From Salary"
        Me.ToSalaryCol.Name = "ToSalaryCol"
        Me.ToSalaryCol.HeaderText = "To Salary"
        Me.FixAmountCol.Name = "FixAmountCol"
        Me.FixAmountCol.HeaderText = "Fix Amount"
        Me.TDSPerCol.Name = "TDSPerCol"
        Me.TDSPerCol.HeaderText = "TDS Per"
        Me.PayeeCatCol.Name = "PayeeCatCol"
        Me.PayeeCatCol.HeaderText = "Deductee Category"
        Me.PayeeCatCol.DataPropertyName = "PayeeCat"
        Me.TDSCatCol.Name = "TDSCatCol"
        Me.TDSCatCol.HeaderText = "TDSCat"
        Me.TDSCatCol.DataPropertyName = "TDSCat"
        Me.PayeeIDCol.Name = "PayeeIDCol"
        Me.PayeeIDCol.HeaderText = "PayeeID"
        Me.PayeeIDCol.DataPropertyName = "PayeeID"
        Me.TDSIDCol.Name = "TDSIDCol"
        Me.TDSIDCol.HeaderText = "TDSID"
        Me.TDSIDCol.DataPropertyName = "TDSID"
        Me.SurchargeCol.Name = "SurchargeCol"
        Me.SurchargeCol.HeaderText = "Surcharge %"
        Me.SurchargeCol.DataPropertyName = "Surcharge"
        Me.EduCessCol.Name = "EduCessCol"
        Me.EduCessCol.HeaderText = "Edu.Cess %"
        Me.EduCessCol.DataPropertyName = "EduCess"
        Me.SHECessCol.Name = "SHECessCol"
        Me.SHECessCol.HeaderText = "SHE Cess %"
        Me.SHECessCol.DataPropertyName = "SHECess"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 369)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Surcharge %"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Deductee Category"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Payment Code"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 58)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Section Code"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "TDS Category"
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Edu.Cess %"
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "SHE Cess %"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 415)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Visible = False
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit5.Visible = False
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 369)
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
        Me.TDSPayeeListQueryDataGridView.Name = "TDSPayeeListQueryDataGridView"
        Me.TDSPayeeListQueryDataGridView.Location = New System.Drawing.Point(860, 55)
        Me.TDSPayeeListQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.TDSCatQueryDataGridView.Name = "TDSCatQueryDataGridView"
        Me.TDSCatQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.TDSCatQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.TDSCatQueryDataGridView.Visible = False
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit10.Visible = False
        Me.TDSSalaryListDataGridView.Name = "TDSSalaryListDataGridView"
        Me.TDSSalaryListDataGridView.Location = New System.Drawing.Point(10, 163)
        Me.TDSSalaryListDataGridView.Size = New System.Drawing.Size(840, 200)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit11.Visible = False
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.TDSPayeeListQueryDataGridView)
        Me.Controls.Add(Me.TDSCatQueryDataGridView)
        Me.Controls.Add(Me.TextEdit10)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.TDSSalaryListDataGridView)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(1280, 491)
        Me.Name = "TDSSalary"
        Me.Text = "TDS on Salary"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
