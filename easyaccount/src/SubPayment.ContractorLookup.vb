' Sets up the sub-order payment form and runs its contractor lookup. LoadSettings resets the
' form's IDs, points three table adapters at the configured connection string and limits the date
' pickers to the current accounting period. Focusing or typing in the contractor name box refills
' a grid of contractors for the current company and year. Enter or Tab copies the selected row
' into the address boxes, records the contractor and ledger IDs, loads bills and shows the ledger
' balance. Validating keeps focus in the name box until it has text and the grid has rows.
Imports easyaccount.EasyaccountDataSetTableAdapters

Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' LoadSettings runs before LoadExData, so the reset IDs and date ranges are in place before
    ''' the existing entry is loaded; LoadFrom is set only after both finish.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        LoadExData(ExEntryRefNo, 2)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Sub Order Payment Entry")

        ' All three adapters get the same app-settings connection string, and this must happen
        ' before any Fill call on them.
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' A missing cash/bank ledger only raises a warning; the rest of the setup still runs.
        If Not IsCashBankLedgerFound() Then
            MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

        Label1.Text = NextReceiptNo()
        CurBalance.GetAllLedgerBalanceUpdated()
        ' These zeros are the starting state; ContractorID and LedgerID get real values only when
        ' a row is committed from the contractor grid.
        ContractorID = 0
        HSupplierID = 0
        LedgerID = 0

        IsDataLoading = False
        BankCashLedgerID = 0
        PaymentID = 0
        TransRefNumber = 0

        NarrationDataGridView.Visible = False

        ' DateEdit1, DateEdit3 and DateEdit4 are clamped to CSFromDate through CSToDate, while
        ' DateEdit2 only gets the default date and no range.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit1.Focus()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'Close Form
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Closing from the window itself follows the same Dispose-then-FlushMemory path as the toolbar
    ''' button and the Exit menu item.
    ''' </summary>
    Private Sub SubPayment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Close Form
        Me.Dispose()
        FlushMemory()
    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Close Form
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The menu items raise the toolbar buttons' Click events, so each action's logic is kept in a
    ''' single handler.
    ''' </summary>
    Private Sub NewReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewReceiptToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub PrintReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintReceiptToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub DeleteReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteReceiptToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes the warning blink while the timer
    ''' is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Showing the grid on focus gives an immediate list: all contractors when the box is blank,
    ''' otherwise only names like the typed text.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 (type mismatch), such as a null grid cell copied into a text box, resumes at
        ' the next line, so that field is skipped and the rest of the row still loads.
        On Error GoTo L0
        ' Up and Down move focus into the grid so the user can pick a row there, but only when the
        ' grid has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    ' LoadingBills is called only after ContractorID and LedgerID are set from the
                    ' chosen row.
                    LoadingBills()
                    ComboBoxEdit8.Focus()

                    '' Showing Ledger Balance
                    If ShowBalOnEntryDate = True Then
                        ' ShowBalOnEntryDate picks the balance date: the entry date in DateEdit1,
                        ' or CSToDate at the end of the period. Each pair overwrites Label3, so
                        ' the last pair shown wins, formatted as the amount with CSGenDecNos
                        ' followed by its text.
                        Dim D1 As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each KV As KeyValuePair(Of Decimal, String) In D1
                            Label3.Text = Format(KV.Key, CSGenDecNos) & " " & KV.Value
                        Next
                    Else
                        Dim D1 As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each KV As KeyValuePair(Of Decimal, String) In D1
                            Label3.Text = Format(KV.Key, CSGenDecNos) & " " & KV.Value
                        Next
                    End If
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

            Else
                ' With no matching rows, the name is cleared and the blinking status message
                ' starts before focus returns to the box.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CONTRACTOR NAME..!!", MsgBoxStyle.Information, "CONTRACTOR NAME..!!")
                TextEdit2.Focus()
            End If
        End If

        Exit Sub
L0:
        If Err.Number = 13 Then
            Resume Next
        End If

        MsgBox(CStr(Err.Number) & " - " & Err.Description)

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Every keystroke re-runs the same query as on focus, so the grid always tracks the current
    ''' text.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' This checks only that the grid has rows and the box is not blank, not that a row was
        ' committed with Enter or Tab.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub
End Class
