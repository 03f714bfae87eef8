' Prepares the cash adjustment form. LoadSettings sets both date editors, resets the entry state,
' fetches the next journal number, points the two table adapters at the configured connection
' string and shows the cash ledger balance. LoadFromDaybook runs LoadSettings before ExDataLoad,
' and the closing handler renumbers cash payments and receipts before disposing the form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Windows.Forms.Control
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadSettings must run first because it resets VType, VName, DirectEntry and SelLedID, which
    ''' ExDataLoad then works on; LoadFrom is set only after loading.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = FText("Cash Adjustment Entry")
        ' Both date editors get the same CSFromDate to CSToDate range and start at CSLastDate.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit4.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit4.DateTime = CSLastDate
        GetAllLedgerBalanceUpdated()
        RadioGroup1.SelectedIndex = 1
        DataGridView1.Columns.Item(0).HeaderText = DrTo & "/" & CrBy
        JournalEntryRefNo = LoadJournalNo()
        Label3.Text = CStr(JournalEntryRefNo)
        VType = "" : VName = "" : DirectEntry = True : SelLedID = 0
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings.Item("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings.Item("MyConnectionString")
        DateEdit1.Focus()
        ' CashLedgerID must be found before the balance lookups below use it.
        Me.FindCashLedgerID()
        If ShowBalOnEntryDate = True Then
            ' Label8 keeps only the last pair's text if several are returned; the balance is taken
            ' at the entry date or at CSToDate.
            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                Label8.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
            Next
        Else
            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                Label8.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, making it blink at the timer interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub AcAdjustment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Both renumbering calls run before Dispose.
        ArrangeCashPaymentNumbers()
        ArrangeCashReceiptNumbers()
        Me.Dispose()
        FlushMemory()
    End Sub
End Class
