' Lays out a balance-sheet window with a liabilities grid on the left and an assets grid on the
' right, each holding nine columns, four of them hidden (group ID, ledger ID, ledger-row flag,
' visible flag). A hidden print-preview panel covers both grids with a text box and Print, Save
' and Close buttons. The toolbar carries an "As on" date, Refresh, a View dropdown, Print, Export
' Excel and Exit, and the File menu repeats most of these. All controls are built and wired
' between SuspendLayout and ResumeLayout.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.ComponentModel
Imports easydll32
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike AVisibleCol, this is a check box column, so code that reads both grids the same way
    ''' must allow for a different cell type here.
    ''' </summary>
    Friend WithEvents LVisibleCol As System.Windows.Forms.DataGridViewCheckBoxColumn

    ''' <summary>
    ''' This is Nothing until assigned, so comparisons against it must allow for that.
    ''' </summary>
    Private TrBalGrpType As String
    ''' <summary>
    ''' Class-level Dim is Private. These counts keep their values between calls, so they must be
    ''' reset before a grid is refilled.
    ''' </summary>
    Dim DGVLRows As Integer = 0
    ''' <summary>
    ''' Kept apart from DGVLRows, so each grid's count must be reset on its own.
    ''' </summary>
    Dim DGVARows As Integer = 0

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any setup that touches them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer and managed components must
        ' not be touched. components stays Nothing when no designer component needed the
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            ' This disposes ErrorProvider1, ToolTip1, Timer1 and DefaultLookAndFeel1, which were
            ' built with this container. HelpProvider1 was built without it, so it is not disposed
            ' here.
            components.Dispose()
        End If
        ' The base call always runs, so the form's handle and child controls are released on both
        ' paths.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DGVLiabilities = New System.Windows.Forms.DataGridView
        Me.DGVAssets = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripDropDownButton
        Me.GroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.AssetsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ALedTotCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.APlusCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AGrpPlusCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AGroupIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ALedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AIsLedgerRowCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AVisibleCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LiabilitiesCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LLedTotCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LPlusCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LGrpPlusCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LGroupIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LIsLedgerRowCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LLEdgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LVisibleCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SuspendLayout()
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.DGVLiabilities.Name = "DGVLiabilities"
        Me.DGVLiabilities.Location = New System.Drawing.Point(2, 22)
        Me.DGVLiabilities.Size = New System.Drawing.Size(492, 476)
        Me.DGVLiabilities.AllowUserToAddRows = False
        Me.DGVLiabilities.ReadOnly = True
        Me.DGVLiabilities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LiabilitiesCol, Me.LLedTotCol, Me.LPlusCol, Me.LAmountCol, Me.LGrpPlusCol, Me.LGroupIDCol, Me.LIsLedgerRowCol, Me.LLEdgerIDCol, Me.LVisibleCol})
        Me.DGVAssets.Name = "DGVAssets"
        Me.DGVAssets.Location = New System.Drawing.Point(2, 22)
        Me.DGVAssets.Size = New System.Drawing.Size(492, 476)
        Me.DGVAssets.AllowUserToAddRows = False
        Me.DGVAssets.ReadOnly = True
        Me.DGVAssets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AssetsCol, Me.ALedTotCol, Me.APlusCol, Me.AAmountCol, Me.AGrpPlusCol, Me.AGroupIDCol, Me.ALedgerIDCol, Me.AIsLedgerRowCol, Me.AVisibleCol})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit1), Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton3})
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "As on"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Refresh"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "&Refresh"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Export Excel"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Export &Excel"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(496, 49)
        Me.GroupControl3.Size = New System.Drawing.Size(496, 500)
        Me.GroupControl3.Text = "Assets"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl2.Size = New System.Drawing.Size(496, 500)
        Me.GroupControl2.Text = "Liabilities"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "&Swap Sides"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupToolStripMenuItem, Me.GroupwiseToolStripMenuItem, Me.DetailedToolStripMenuItem})
        Me.ToolStripButton4.Text = "View"
        Me.GroupToolStripMenuItem.Name = "GroupToolStripMenuItem"
        Me.GroupToolStripMenuItem.Text = "Group"
        Me.GroupwiseToolStripMenuItem.Name = "GroupwiseToolStripMenuItem"
        Me.GroupwiseToolStripMenuItem.Text = "Groupwise"
        Me.DetailedToolStripMenuItem.Name = "DetailedToolStripMenuItem"
        Me.DetailedToolStripMenuItem.Text = "Detailed"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Size = New System.Drawing.Size(992, 500)
        Me.GroupControl1.Text = "Print Preview"
        Me.GroupControl1.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(104, 24)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&Save"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Size = New System.Drawing.Size(976, 436)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Print"
        Me.AssetsCol.Name = "AssetsCol"
        Me.AssetsCol.HeaderText = "Assets"
        Me.AssetsCol.Width = 160
        Me.ALedTotCol.Name = "ALedTotCol"
        Me.APlusCol.Name = "APlusCol"
        Me.APlusCol.Width = 40
        Me.AAmountCol.Name = "AAmountCol"
        Me.AAmountCol.HeaderText = "Amount"
        Me.AGrpPlusCol.Name = "AGrpPlusCol"
        Me.AGroupIDCol.Name = "AGroupIDCol"
        Me.AGroupIDCol.Visible = False
        Me.ALedgerIDCol.Name = "ALedgerIDCol"
        Me.ALedgerIDCol.Visible = False
        Me.AIsLedgerRowCol.Name = "AIsLedgerRowCol"
        Me.AIsLedgerRowCol.Visible = False
        Me.AVisibleCol.Name = "AVisibleCol"
        Me.AVisibleCol.Visible = False
        Me.LiabilitiesCol.Name = "LiabilitiesCol"
        Me.LiabilitiesCol.HeaderText = "Liabilities"
        Me.LiabilitiesCol.Width = 160
        Me.LLedTotCol.Name = "LLedTotCol"
        Me.LPlusCol.Name = "LPlusCol"
        Me.LPlusCol.Width = 40
        Me.LAmountCol.Name = "LAmountCol"
        Me.LAmountCol.HeaderText = "Amount"
        Me.LGrpPlusCol.Name = "LGrpPlusCol"
        Me.LGroupIDCol.Name = "LGroupIDCol"
        Me.LGroupIDCol.Visible = False
        Me.LIsLedgerRowCol.Name = "LIsLedgerRowCol"
        Me.LIsLedgerRowCol.Visible = False
        Me.LLEdgerIDCol.Name = "LLEdgerIDCol"
        Me.LLEdgerIDCol.Visible = False
        Me.LVisibleCol.Name = "LVisibleCol"
        Me.LVisibleCol.Visible = False
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Controls.Add(Me.DGVLiabilities)
        Me.GroupControl3.Controls.Add(Me.DGVAssets)
        Me.GroupControl1.Controls.Add(Me.SimpleButton1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
        Me.GroupControl1.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(992, 600)
        Me.Name = "BalSheet"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
