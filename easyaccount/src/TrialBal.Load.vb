' Prepares the trial balance form on load: it sets the title, calls GetAllLedgerBalanceUpdated,
' swaps the display order of grid columns 3 and 4 when UseCrDrInEntries is set, limits the date
' picker to CSFromDate through CSToDate, and loads data by ledger for the picked date.
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

#Region "Methods"

    Private Sub LoadSettings()
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        ' The picker starts at the last allowed date.
        DateEdit1.DateTime = CSToDate
    End Sub

#End Region

#Region "Form Events"

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flipping visibility on every tick makes the status label blink.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TrialBal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    Private Sub TrialBal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = FText("Trial Balance")
        GetAllLedgerBalanceUpdated()
        With DataGridView1
            If UseCrDrInEntries Then
                .Columns(3).DisplayIndex = 4
                .Columns(4).DisplayIndex = 3
            End If
        End With
        ' This must run before the next load, which reads DateEdit1.DateTime as set here.
        LoadSettings()
        TrBalGrpType = "Ledgers"
        LoadSpeedGrpLedData(DateEdit1.DateTime)
    End Sub

#End Region

End Class
