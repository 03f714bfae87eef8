' Drives a supplier payment entry form. LoadFromDaybook runs LoadSettings first, then loads an
' existing entry and marks the form as opened from the daybook. LoadSettings points three table
' adapters at the configured connection string, zeroes the supplier, ledger, payment and
' transaction IDs, and limits the date pickers to the current period. Focusing the supplier box
' fills a lookup grid filtered by company, year and party type, and Enter or Tab copies the chosen
' row into the form and shows that ledger's balance. Menu items reuse the toolbar buttons, and a
' timer blinks a status prompt until a supplier is chosen.
Imports System.Configuration
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ' Order matters: LoadSettings zeroes SupplierID, LedgerID, PaymentID and the other IDs, so
        ' running it after this call would reset anything LoadExData sets.
        LoadExData(ExEntryRefNo, 2)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Purchase Payment Entry")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The missing ledger only raises a warning; loading carries on, so the form still opens.
        If IsCashBankLedgerFound() = False Then MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        Me.Label1.Text = NextReceiptNo()
        GetAllLedgerBalanceUpdated()
        SupplierID = 0
        HSupplierID = 0
        LedgerID = 0
        IsDataLoading = False
        BankCashLedgerID = 0
        PaymentID = 0
        TransRefNumber = 0
        Me.NarrationDataGridView.Visible = False
        UseCustSupList = CheckIfSupCustListTogether()
        ' DateEdit1, DateEdit3 and DateEdit4 are bounded to the period from CSFromDate to
        ' CSToDate, while DateEdit2 gets only its starting date and no bounds.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate
        Me.DateEdit2.DateTime = CSLastDate
        Me.DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit3.DateTime = CSLastDate
        Me.DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit4.DateTime = CSLastDate
        Me.DateEdit1.Focus()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The toolbar button, the menu item and FormClosing all end the same way: dispose the
        ' form, then call FlushMemory.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub PurPayment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub NewReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewReceiptToolStripMenuItem.Click
        ' The menu items call PerformClick on the matching toolbar buttons, so each action lives
        ' in one handler.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub PrintReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintReceiptToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub DeleteReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteReceiptToolStripMenuItem.Click
        Me.ToolStripButton3.PerformClick()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips visibility, which makes the status label blink while Timer1 is enabled;
        ' the KeyDown handler turns it on when no supplier matches and off once one is picked.
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else : Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' The grid is shown and refilled on every focus, so it reflects the current text each
        ' time.
        Me.PartyMastQueryDataGridView.Visible = True
        ' When UseCustSupList is True, both Customer and Supplier parties are listed, not only
        ' suppliers.
        If UseCustSupList = False Then
            ' Blank text lists every party of the type; otherwise the typed text is used as a
            ' filter.
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 is a type mismatch, for example a grid cell that cannot convert to text; Resume
        ' Next skips only that assignment and carries on with the next line. Any other error is
        ' shown with its number.
        On Error GoTo ErrorHandler
        ' The arrow keys move focus into the grid so a row can be picked, but only when the grid
        ' has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                Me.PartyMastQueryDataGridView.Focus()
            Else
                Me.TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                With Me.PartyMastQueryDataGridView
                    ' All fields come from the grid's current row, which is the row the user moved
                    ' to with the arrow keys.
                    Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ' The IDs are set before LoadingBills and the balance lookup, which reads
                    ' LedgerID.
                    Me.SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    Me.LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    Me.TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    LoadingBills()
                    Me.ComboBoxEdit8.Focus()
                    Dim kvp2 As KeyValuePair(Of Decimal, String)
                    ' ShowBalOnEntryDate picks the balance cutoff: the entry date in DateEdit1, or
                    ' else CSToDate, the end of the period.
                    If ShowBalOnEntryDate = True Then
                        Dim rn As Dictionary(Of Decimal, String) = CurLedBalance(Me.LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp2 In rn
                            ' Label3 is overwritten on each pass, so the last pair wins. A key of
                            ' 1500 with value text V shows 1500 formatted by CSGenDecNos, then a
                            ' space, then V.
                            Me.Label3.Text = Format(kvp2.Key, CSGenDecNos) & " " & kvp2.Value
                        Next
                    Else
                        Dim rn As Dictionary(Of Decimal, String) = CurLedBalance(Me.LedgerID, CSToDate, CurAcYear)
                        For Each kvp2 In rn
                            Me.Label3.Text = Format(kvp2.Key, CSGenDecNos) & " " & kvp2.Value
                        Next
                    End If
                    Me.PartyMastQueryDataGridView.Visible = False
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no rows, the text is cleared, the blinking prompt starts, a message is
                ' shown, and focus returns so the user must pick again.
                Me.TextEdit2.Text = ""
                Me.ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Me.Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                Me.TextEdit2.Focus()
            End If
        End If

        Exit Sub
ErrorHandler:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is passed to TCase together with the text already in the box, and
        ' the character it returns is the one inserted.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub
End Class
