<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerOpenChange
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LedgerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpBalanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DrCrCol As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.LedgerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpBalanceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DrCrCol = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Size = New System.Drawing.Size(584, 410)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol, Me.OpBalanceCol, Me.DrCrCol, Me.LedgerIDCol})
        Me.LedgerNameCol.Name = "LedgerNameCol"
        Me.LedgerNameCol.ReadOnly = True
        Me.LedgerNameCol.Width = 300
        Me.LedgerNameCol.HeaderText = "Ledger"
        Me.OpBalanceCol.Name = "OpBalanceCol"
        Me.OpBalanceCol.HeaderText = "Opening Balance"
        Me.DrCrCol.Name = "DrCrCol"
        Me.DrCrCol.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.DrCrCol.HeaderText = "Dr/Cr"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.Visible = False
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 426)
        Me.Label1.Size = New System.Drawing.Size(400, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(500, 424)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.ClientSize = New System.Drawing.Size(600, 460)
        Me.Name = "LedgerOpenChange"
        Me.Text = "Ledger Opening Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
