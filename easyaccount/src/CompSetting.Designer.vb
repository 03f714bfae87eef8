<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompSetting
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit7 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit8 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit9 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit10 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit11 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit12 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit13 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit14 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit15 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit16 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit17 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit18 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit19 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit20 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit21 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit22 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit23 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit24 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit25 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit26 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Size = New System.Drawing.Size(560, 400)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Text = "Accounts / Inventory / Tax"
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit1.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Use Income / Expense in P&&L"
        Me.CheckEdit2.Location = New System.Drawing.Point(10, 55)
        Me.CheckEdit2.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = "Use Dr / Cr for To / By"
        Me.CheckEdit3.Location = New System.Drawing.Point(10, 82)
        Me.CheckEdit3.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Caption = "Use Cr / Dr in Entries"
        Me.CheckEdit4.Location = New System.Drawing.Point(10, 109)
        Me.CheckEdit4.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = "Show Ledger Balance on Entry Date"
        Me.CheckEdit5.Location = New System.Drawing.Point(10, 136)
        Me.CheckEdit5.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Caption = "Ledger Monthly View"
        Me.CheckEdit6.Location = New System.Drawing.Point(10, 163)
        Me.CheckEdit6.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.Caption = "Show Item Description"
        Me.CheckEdit7.Location = New System.Drawing.Point(10, 190)
        Me.CheckEdit7.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.Caption = "Sales Return for All Items"
        Me.CheckEdit8.Location = New System.Drawing.Point(10, 217)
        Me.CheckEdit8.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.Caption = "Purchase Alert"
        Me.CheckEdit9.Location = New System.Drawing.Point(10, 244)
        Me.CheckEdit9.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.Caption = "Print Cash Bill Immediately"
        Me.CheckEdit10.Location = New System.Drawing.Point(10, 271)
        Me.CheckEdit10.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.Caption = "Use Dealer Option"
        Me.CheckEdit11.Location = New System.Drawing.Point(10, 298)
        Me.CheckEdit11.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.Caption = "Use Multiple Godowns"
        Me.CheckEdit12.Location = New System.Drawing.Point(10, 325)
        Me.CheckEdit12.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Properties.Caption = "Use POS for Cash Bill"
        Me.CheckEdit13.Location = New System.Drawing.Point(10, 352)
        Me.CheckEdit13.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.Caption = "Update Sales Price"
        Me.CheckEdit14.Location = New System.Drawing.Point(285, 28)
        Me.CheckEdit14.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.CheckEdit14.Properties.Caption = "Update Purchase Price"
        Me.CheckEdit15.Location = New System.Drawing.Point(285, 55)
        Me.CheckEdit15.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.Caption = "Use Different Sales Company"
        Me.CheckEdit16.Location = New System.Drawing.Point(285, 82)
        Me.CheckEdit16.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.CheckEdit16.Properties.Caption = "Enable VAT / CST"
        Me.CheckEdit17.Location = New System.Drawing.Point(285, 109)
        Me.CheckEdit17.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.CheckEdit17.Properties.Caption = "Enable Service Tax"
        Me.CheckEdit18.Location = New System.Drawing.Point(285, 136)
        Me.CheckEdit18.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit18.Name = "CheckEdit18"
        Me.CheckEdit18.Properties.Caption = "Enable TDS"
        Me.CheckEdit19.Location = New System.Drawing.Point(285, 163)
        Me.CheckEdit19.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit19.Name = "CheckEdit19"
        Me.CheckEdit19.Properties.Caption = "Enable TCS"
        Me.CheckEdit20.Location = New System.Drawing.Point(285, 190)
        Me.CheckEdit20.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit20.Name = "CheckEdit20"
        Me.CheckEdit20.Properties.Caption = "Enable Excise"
        Me.CheckEdit21.Location = New System.Drawing.Point(285, 217)
        Me.CheckEdit21.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.CheckEdit21.Properties.Caption = "Enable FBT"
        Me.CheckEdit22.Location = New System.Drawing.Point(285, 244)
        Me.CheckEdit22.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Properties.Caption = "Use Item Filter"
        Me.CheckEdit23.Location = New System.Drawing.Point(285, 271)
        Me.CheckEdit23.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.Caption = "Show Previous Year Unpaid / Received"
        Me.CheckEdit24.Location = New System.Drawing.Point(285, 298)
        Me.CheckEdit24.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit24.Name = "CheckEdit24"
        Me.CheckEdit24.Properties.Caption = "Use Purchase Tax"
        Me.CheckEdit25.Location = New System.Drawing.Point(285, 325)
        Me.CheckEdit25.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.Caption = "Use Sales Tax"
        Me.CheckEdit26.Location = New System.Drawing.Point(285, 352)
        Me.CheckEdit26.Size = New System.Drawing.Size(265, 19)
        Me.CheckEdit26.Name = "CheckEdit26"
        Me.CheckEdit26.Properties.Caption = "Use Party Discount"
        Me.GroupControl2.Location = New System.Drawing.Point(12, 418)
        Me.GroupControl2.Size = New System.Drawing.Size(560, 90)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Currency / Date"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl1.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Currency Name"
        Me.TextEdit1.Location = New System.Drawing.Point(130, 28)
        Me.TextEdit1.Size = New System.Drawing.Size(130, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 59)
        Me.LabelControl2.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Currency Symbol"
        Me.TextEdit2.Location = New System.Drawing.Point(130, 56)
        Me.TextEdit2.Size = New System.Drawing.Size(130, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.LabelControl3.Location = New System.Drawing.Point(285, 31)
        Me.LabelControl3.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Decimal Symbol"
        Me.TextEdit3.Location = New System.Drawing.Point(405, 28)
        Me.TextEdit3.Size = New System.Drawing.Size(130, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.LabelControl4.Location = New System.Drawing.Point(285, 59)
        Me.LabelControl4.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Date Format"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(405, 56)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(130, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.SimpleButton1.Location = New System.Drawing.Point(386, 516)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Save"
        Me.SimpleButton2.Location = New System.Drawing.Point(482, 516)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 25)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "Close"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"dd/MM/yyyy", "MM/dd/yyyy", "yyyy/MM/dd"})
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.CheckEdit2)
        Me.GroupControl1.Controls.Add(Me.CheckEdit3)
        Me.GroupControl1.Controls.Add(Me.CheckEdit4)
        Me.GroupControl1.Controls.Add(Me.CheckEdit5)
        Me.GroupControl1.Controls.Add(Me.CheckEdit6)
        Me.GroupControl1.Controls.Add(Me.CheckEdit7)
        Me.GroupControl1.Controls.Add(Me.CheckEdit8)
        Me.GroupControl1.Controls.Add(Me.CheckEdit9)
        Me.GroupControl1.Controls.Add(Me.CheckEdit10)
        Me.GroupControl1.Controls.Add(Me.CheckEdit11)
        Me.GroupControl1.Controls.Add(Me.CheckEdit12)
        Me.GroupControl1.Controls.Add(Me.CheckEdit13)
        Me.GroupControl1.Controls.Add(Me.CheckEdit14)
        Me.GroupControl1.Controls.Add(Me.CheckEdit15)
        Me.GroupControl1.Controls.Add(Me.CheckEdit16)
        Me.GroupControl1.Controls.Add(Me.CheckEdit17)
        Me.GroupControl1.Controls.Add(Me.CheckEdit18)
        Me.GroupControl1.Controls.Add(Me.CheckEdit19)
        Me.GroupControl1.Controls.Add(Me.CheckEdit20)
        Me.GroupControl1.Controls.Add(Me.CheckEdit21)
        Me.GroupControl1.Controls.Add(Me.CheckEdit22)
        Me.GroupControl1.Controls.Add(Me.CheckEdit23)
        Me.GroupControl1.Controls.Add(Me.CheckEdit24)
        Me.GroupControl1.Controls.Add(Me.CheckEdit25)
        Me.GroupControl1.Controls.Add(Me.CheckEdit26)
        Me.Controls.Add(Me.GroupControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.TextEdit1)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.ClientSize = New System.Drawing.Size(584, 553)
        Me.Name = "CompSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit16 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit18 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit19 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit20 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit21 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit22 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit23 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit24 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit25 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit26 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
