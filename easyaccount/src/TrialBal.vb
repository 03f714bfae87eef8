' Lays out a form whose read-only grid lists rows under a Particulars column with Debit and Credit
' figures, a date editor, and a Total panel of amount labels. A toolbar, a File menu and a View
' drop-down offer show, refresh, print, export and exit commands. A print-preview panel starts
' hidden and overlays the grid when shown. Only construction and disposal are coded here;
' reactions to the commands are not.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every WithEvents field below. Code placed before it would see
    ''' them as Nothing, and their Handles clauses would not be wired yet.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. On the finalizer path they
        ' may already be collected and must not be touched. components stays Nothing when no
        ' designer component needs a container, hence the null check.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container also disposes the ErrorProvider, Timer, ToolTip and
            ' DefaultLookAndFeel, because each of them was constructed with Me.components as its
            ' container.
            components.Dispose()
        End If
        ' The base Form must release its window handle and controls on both paths, so this call
        ' sits outside the If.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance detaches handlers from the old
    ''' object and attaches them to the new one. Replacing a control at runtime therefore keeps its
    ''' Handles methods working.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Toolbar order is: the "As on" label, a separator, Show, Refresh, the View drop-down, a
    ''' separator, Print, Export Excel, a separator, then Exit.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Set as the form's MainMenuStrip, so it acts as the form's main menu. It holds only the File
    ''' menu: Reload, Show, Print, Export Excel, a separator, then Exit.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the grid and
    ''' labels directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    ''' <summary>
    ''' Columns are added as DetailsCol, GrpTotCol, LedTotCol, DebitCol, CreditCol, GrpIDCol,
    ''' LedIDCol, IsLedgerRow, giving them indexes 0 to 7, so any index-based access depends on this
    ''' order. Only Particulars, Debit and Credit are visible; the other five stay hidden.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Together with the next two items and ShowOpeningsOnlyToolStripMenuItem, this makes the four
    ''' entries of the toolbar's View drop-down.
    ''' </summary>
    Friend WithEvents MainGroupOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainSubGroupOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Inside GroupControl1, Label5 reads "Difference" at the left. Label3 and Label4 sit on the
    ''' first row at x 420 and 600, with Label1 and Label2 below them at the same x positions. All
    ''' four start as "0.00".
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowOpeningsOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden at start, it spans 784 by 480 from y 50 and covers the grid and the Total panel. It
    ''' is added to Controls first, which puts it in front of them once shown. It holds the Print,
    ''' Save and Close buttons over a multiline text box that scrolls both ways.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrpTotCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedTotCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrpIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsLedgerRow As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Not set here, so it is Nothing until some code assigns it.
    ''' </summary>
    Dim TrBalGrpType As String

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MainGroupOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainSubGroupOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowOpeningsOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrpTotCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedTotCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsLedgerRow = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripDropDownButton1, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSeparator4, Me.ToolStripButton2})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 450)
        Me.GroupControl1.Size = New System.Drawing.Size(768, 80)
        Me.GroupControl1.Text = "Total"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 84)
        Me.DataGridView1.Size = New System.Drawing.Size(768, 360)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailsCol, Me.GrpTotCol, Me.LedTotCol, Me.DebitCol, Me.CreditCol, Me.GrpIDCol, Me.LedIDCol, Me.IsLedgerRow})
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(8, 56)
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "As on"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Print"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReloadToolStripMenuItem, Me.ToolStripMenuItem2, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Text = "&Reload"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Show"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainGroupOnlyToolStripMenuItem, Me.MainSubGroupOnlyToolStripMenuItem, Me.AllDetailsToolStripMenuItem, Me.ShowOpeningsOnlyToolStripMenuItem})
        Me.ToolStripDropDownButton1.Text = "View"
        Me.MainGroupOnlyToolStripMenuItem.Name = "MainGroupOnlyToolStripMenuItem"
        Me.MainGroupOnlyToolStripMenuItem.Text = "Main Group Only"
        Me.MainSubGroupOnlyToolStripMenuItem.Name = "MainSubGroupOnlyToolStripMenuItem"
        Me.MainSubGroupOnlyToolStripMenuItem.Text = "Main && Sub Group Only"
        Me.AllDetailsToolStripMenuItem.Name = "AllDetailsToolStripMenuItem"
        Me.AllDetailsToolStripMenuItem.Text = "All Details"
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label5.Text = "Difference"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(600, 24)
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.Text = "0.00"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(420, 24)
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.Text = "0.00"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(600, 50)
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.Text = "0.00"
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(420, 50)
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.Text = "0.00"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Refresh"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ShowOpeningsOnlyToolStripMenuItem.Name = "ShowOpeningsOnlyToolStripMenuItem"
        Me.ShowOpeningsOnlyToolStripMenuItem.Text = "Show Openings Only"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(0, 50)
        Me.GroupControl2.Size = New System.Drawing.Size(784, 480)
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
        Me.TextBox1.Size = New System.Drawing.Size(768, 410)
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
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "&Show"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Particulars"
        Me.DetailsCol.Width = 300
        Me.GrpTotCol.Name = "GrpTotCol"
        Me.GrpTotCol.Visible = False
        Me.LedTotCol.Name = "LedTotCol"
        Me.LedTotCol.Visible = False
        Me.DebitCol.Name = "DebitCol"
        Me.DebitCol.HeaderText = "Debit"
        Me.CreditCol.Name = "CreditCol"
        Me.CreditCol.HeaderText = "Credit"
        Me.GrpIDCol.Name = "GrpIDCol"
        Me.GrpIDCol.Visible = False
        Me.LedIDCol.Name = "LedIDCol"
        Me.LedIDCol.Visible = False
        Me.IsLedgerRow.Name = "IsLedgerRow"
        Me.IsLedgerRow.Visible = False
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 560)
        Me.Name = "TrialBal"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
