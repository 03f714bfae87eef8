' Balance sheet window that shows liabilities and assets as of a date chosen within the CSFromDate
' to CSToDate range, starting at CSLastDate. Load and the refresh button run the same sequence:
' bound and set the date picker, set TrBalGrpType, load liabilities then assets for the picker's
' date, and compute totals last. Escape, closing, the exit menu item and ToolStripButton3 all
' dispose the form and then call FlushMemory. Several menu items only forward to toolbar buttons.
Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flipping Visible on each tick makes the status label blink at the timer's interval.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is passed to the base as Keys.None, so the base dialog handling does nothing for it.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub BalSheet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub BalSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Balance Sheet")
        ' The bounds pass through Format with CSDateFormat and back through CDate, so they follow
        ' that format.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate

        TrBalGrpType = "Ledgers"

        ' Both sides load for the same picker date, and totals run only after both are loaded.
        LoadSpeedLiabilitiesData(DateEdit1.DateTime)
        LoadSpeedAssetsData(DateEdit1.DateTime)

        GetTotalOfAssetsLiabilities()
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole text is selected, the selection is cleared so a keystroke does not
        ' replace it.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        ' Return or Tab runs ToolStripButton4's click handler.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then ToolStripButton4.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Refresh rebuilds the whole form: the designer components are disposed, the controls
        ' cleared and disposed and InitializeComponent run again, so no state survives from before.
        components.Dispose()
        ' Disposing a control removes it from Controls, so index 0 is always the next control and
        ' the loop ends at zero.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        Me.Text = FText("Balance Sheet")
        MemoryManagement.FlushMemory()

        Dim i, j As Integer
        j = 0 : i = 0

        DateEdit1.Focus()
        ' InitializeComponent made a new date picker, so its bounds and date are set again, as in
        ' Load.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate

        TrBalGrpType = "Ledgers"

        LoadSpeedLiabilitiesData(DateEdit1.DateTime)
        LoadSpeedAssetsData(DateEdit1.DateTime)

        GetTotalOfAssetsLiabilities()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Menu items reuse the toolbar buttons' handlers through PerformClick.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Swaps the panels: GroupControl2 at x=0 moves to 496 and GroupControl3 to 0. At any other
        ' x, neither panel moves.
        If GroupControl2.Left = 0 Then
            GroupControl2.Location = New Point(496, 49)
            GroupControl3.Location = New Point(0, 49)
        ElseIf GroupControl2.Left = 496 Then
            GroupControl2.Location = New Point(0, 49)
            GroupControl3.Location = New Point(496, 49)
        End If
    End Sub
End Class
