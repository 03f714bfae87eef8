' Builds a 944-by-600 window that shows two read-only grids side by side. The left grid sits in a
' group titled Expenses and the right one in a group titled Incomes. Each grid has a 200-pixel
' name column, Amount and Net Amount, plus three hidden columns. A toolbar and a File menu carry
' the commands, and the toolbar also hosts two date editors labelled From and To. A third group
' starts hidden over both grids and holds a multiline text box and four buttons. New runs
' InitializeComponent before anything else, and Dispose releases the component container.
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses bind to whatever object is assigned to a WithEvents field. Putting a new
    ''' control in one of these fields moves its handlers to the new control; a control added any
    ''' other way gets none.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Created without the component container, so components.Dispose in Dispose does not reach it.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' The toolbar shows its items in AddRange order, not field order: Show, Refresh, Print, Export
    ''' Excel and Post Profit/Loss, then From, DateEdit1, To and DateEdit2.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DGVExpense As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Shares Location (2, 22) with DGVExpense, but each point is relative to its own group, so the
    ''' grids do not overlap.
    ''' </summary>
    Friend WithEvents DGVIncome As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Placed on the toolbar through a ToolStripControlHost built inline in InitializeComponent, so
    ''' no field refers to that host, only to the editor.
    ''' </summary>
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this item is a separator, and so is ToolStripMenuItem2. The File drop-down
    ''' reads Refresh, separator, Print, Export Excel, Swap Sides, separator, Exit.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts hidden at (0, 49) and is 944 wide, exactly covering both 472-wide grid groups. It is
    ''' added to Controls first, so it is frontmost and hides them when shown.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Multiline with both scroll bars, so long text can scroll either way inside the hidden group.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Has the same text as ToolStripButton5, so Export Excel appears both in the menu and on the
    ''' toolbar.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts at x 472, where the 472-wide GroupControl3 ends, so the two groups split the
    ''' 944-pixel client width evenly.
    ''' </summary>
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExAccountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExNetAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column and the two after it are invisible, so each row holds their values without
    ''' displaying them. InGroupIDCol, InLedgerIDCol and InGrpTypeCol repeat this in the income
    ''' grid.
    ''' </summary>
    Friend WithEvents ExGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExGrpTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InAccountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InNetAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InGrpTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim makes these fields private to the form. Each new PLAc starts with False,
    ''' False and zero. Decimal keeps money amounts free of binary rounding.
    ''' </summary>
    Dim Flag As Boolean = False
    Dim PLAmount As Decimal = 0


    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so setup
    ''' code belongs after that call, not before.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call passes disposing as True; a finalizer call skips the
        ' container, since managed objects may already be finalized by then. The Nothing check
        ' covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposes the four components built with Me.components: ErrorProvider1, Timer1,
            ' ToolTip1 and ToolTipController1.
            components.Dispose()
        End If
        ' The base form releases its own window and controls on both paths, so this call must stay
        ' outside the If.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DGVExpense = New System.Windows.Forms.DataGridView
        Me.DGVIncome = New System.Windows.Forms.DataGridView
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.ExAccountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExNetAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExGroupIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExLedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExGrpTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InAccountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InNetAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InGroupIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InLedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InGrpTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripLabel1, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit1), Me.ToolStripLabel2, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit2)})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.DGVExpense.Name = "DGVExpense"
        Me.DGVExpense.Location = New System.Drawing.Point(2, 22)
        Me.DGVExpense.Size = New System.Drawing.Size(468, 476)
        Me.DGVExpense.AllowUserToAddRows = False
        Me.DGVExpense.ReadOnly = True
        Me.DGVExpense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ExAccountCol, Me.ExAmountCol, Me.ExNetAmountCol, Me.ExGroupIDCol, Me.ExLedgerIDCol, Me.ExGrpTypeCol})
        Me.DGVIncome.Name = "DGVIncome"
        Me.DGVIncome.Location = New System.Drawing.Point(2, 22)
        Me.DGVIncome.Size = New System.Drawing.Size(468, 476)
        Me.DGVIncome.AllowUserToAddRows = False
        Me.DGVIncome.ReadOnly = True
        Me.DGVIncome.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InAccountCol, Me.InAmountCol, Me.InNetAmountCol, Me.InGroupIDCol, Me.InLedgerIDCol, Me.InGrpTypeCol})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "From"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "To"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Show"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Print"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Post Profit/Loss"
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
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl2.Size = New System.Drawing.Size(944, 500)
        Me.GroupControl2.Text = "Print Preview"
        Me.GroupControl2.Visible = False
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
        Me.TextBox1.Size = New System.Drawing.Size(928, 436)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Print"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Export Excel"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Export &Excel"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "&Swap Sides"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(472, 49)
        Me.GroupControl4.Size = New System.Drawing.Size(472, 500)
        Me.GroupControl4.Text = "Incomes"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl3.Size = New System.Drawing.Size(472, 500)
        Me.GroupControl3.Text = "Expenses"
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(296, 24)
        Me.SimpleButton4.Size = New System.Drawing.Size(90, 26)
        Me.ExAccountCol.Name = "ExAccountCol"
        Me.ExAccountCol.HeaderText = "Expenses"
        Me.ExAccountCol.Width = 200
        Me.ExAmountCol.Name = "ExAmountCol"
        Me.ExAmountCol.HeaderText = "Amount"
        Me.ExNetAmountCol.Name = "ExNetAmountCol"
        Me.ExNetAmountCol.HeaderText = "Net Amount"
        Me.ExGroupIDCol.Name = "ExGroupIDCol"
        Me.ExGroupIDCol.Visible = False
        Me.ExLedgerIDCol.Name = "ExLedgerIDCol"
        Me.ExLedgerIDCol.Visible = False
        Me.ExGrpTypeCol.Name = "ExGrpTypeCol"
        Me.ExGrpTypeCol.Visible = False
        Me.InAccountCol.Name = "InAccountCol"
        Me.InAccountCol.HeaderText = "Incomes"
        Me.InAccountCol.Width = 200
        Me.InAmountCol.Name = "InAmountCol"
        Me.InAmountCol.HeaderText = "Amount"
        Me.InNetAmountCol.Name = "InNetAmountCol"
        Me.InNetAmountCol.HeaderText = "Net Amount"
        Me.InGroupIDCol.Name = "InGroupIDCol"
        Me.InGroupIDCol.Visible = False
        Me.InLedgerIDCol.Name = "InLedgerIDCol"
        Me.InLedgerIDCol.Visible = False
        Me.InGrpTypeCol.Name = "InGrpTypeCol"
        Me.InGrpTypeCol.Visible = False
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl4)
        Me.GroupControl3.Controls.Add(Me.DGVExpense)
        Me.GroupControl4.Controls.Add(Me.DGVIncome)
        Me.GroupControl2.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.SimpleButton4)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(944, 600)
        Me.Name = "PLAc"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
