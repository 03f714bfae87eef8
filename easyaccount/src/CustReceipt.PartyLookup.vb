' Drives the party lookup and keyboard entry flow of the customer receipt form. Typing in or
' entering the party name box refills a suggestion grid through the table adapter, filtered by
' company, account year, party type and any typed fragment. Accepting a grid row copies address
' fields and IDs into the form, loads bills and shows the ledger balance. Key handlers chain focus
' from date to party to cash/bank ledger to payment, while validating handlers hold focus on the
' name and amount boxes. A timer blinks a status label while required input is missing.
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each exit path (toolbar, menu, form closing) runs the same two steps: dispose the form, then
    ''' call the memory flush.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub CustReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Each menu item raises its toolbar button's click, so the menu and the toolbar run the same
    ''' handler.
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
    ''' Each tick flips the label's visibility, so it blinks while Timer1 is enabled. The key
    ''' handlers enable the timer on missing input, and disable it and hide the label once valid
    ''' input is accepted.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Entering the box shows the grid and refills it with the same four-way query choice as
    ''' TextChanged, so the list matches the current text before any key is typed.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        ' When UseCustSupList is False, only "Customer" parties are listed. When it is True, the
        ' two-type queries also include "Supplier" parties.
        If UseCustSupList = False Then
            ' Blank or whitespace-only text loads every party of the chosen type(s). Any other
            ' text goes to the Like query as a filter.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' If error 13 (VB's type mismatch) occurs, for example when a null grid cell is assigned
        ' to a text box, execution resumes at the next statement, so the remaining fields still
        ' load. Any other error shows its number and description and ends the handler.
        On Error GoTo ErrHandler
        ' Up or Down moves focus into the grid so the user can arrow through suggestions. With an
        ' empty grid, focus stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        ' Enter or Tab accepts the grid's current row. With no rows, the name is cleared, the
        ' blinking warning starts and focus returns to the name box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ' The ID columns are read into CustomerID and LedgerID before LoadingBills and
                    ' the balance lookup run.
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    ' The name is written last because setting it fires TextChanged, which refills
                    ' the grid and can change its current row. Reading the other columns first
                    ' keeps them all from the chosen row.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    LoadingBills()
                    ComboBoxEdit5.Focus()
                    ' When ShowBalOnEntryDate is set, the balance is taken as of the receipt date
                    ' in DateEdit1. Otherwise it is taken as of CSToDate.
                    If CompSetModule.ShowBalOnEntryDate = True Then
                        Dim dc As Dictionary(Of Decimal, String)
                        dc = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                        ' Each pair overwrites Label3, so the label ends up showing the last pair.
                        ' The decimal key is formatted with CSGenDecNos, then a space and the
                        ' string value are appended.
                        For Each kvp As KeyValuePair(Of Decimal, String) In dc
                            Label3.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim dc As Dictionary(Of Decimal, String)
                        dc = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In dc
                            Label3.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                        Next
                    End If
                    ' After a successful pick, the grid is hidden and the blinking warning stops.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrHandler:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' The typed character and the current text go through TCase, and the returned character
        ' replaces the one typed.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' This handler runs on every edit, including the programmatic name assignment after a row is
    ''' picked. It uses the same query selection as GotFocus.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Focus stays in the name box while the grid is empty or the text is blank. Any non-blank
        ' text that still has matching rows passes, even if no row was accepted with Enter or Tab.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This handler copies the current row exactly as TextEdit2_KeyDown does, and is reached after
    ''' arrowing into the grid. A change to one copy needs the same change in the other.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                LoadingBills()
                ComboBoxEdit5.Focus()
                If CompSetModule.ShowBalOnEntryDate = True Then
                    Dim dc As Dictionary(Of Decimal, String)
                    dc = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In dc
                        Label3.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    Dim dc As Dictionary(Of Decimal, String)
                    dc = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In dc
                        Label3.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                    Next
                End If
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Starting a new receipt rebuilds the form in place. The components container is disposed
        ' first, then the controls.
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's collection, so disposing index 0
        ' repeatedly empties the collection.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' InitializeComponent recreates the designer controls, and LoadSettings then restores the
        ' form's starting values.
        Me.InitializeComponent()
        LoadSettings()

    End Sub

    ''' <summary>
    ''' Returns the highest receiptrefno for the current company and account year plus one, or 1 if
    ''' there are none. For example, a highest value of 41 gives 42, and a year with no receipts
    ''' starts at 1.
    ''' </summary>
    Private Function NextReceiptNo() As Integer
        NextReceiptNo = 0
        Dim strsql As String
        Dim constr As String
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(constr)
            conn.Open()
            strsql = "SELECT TOP 1 receiptrefno FROM custreceipt WHERE CompID = @CompID and year = @Year ORDER BY receiptrefno DESC"
            Dim cmd As New SqlClient.SqlCommand(strsql, conn)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            Dim rdr As SqlClient.SqlDataReader
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                rdr.Read()
                NextReceiptNo = rdr("receiptrefno") + 1
            Else
                NextReceiptNo = 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Fills ComboBoxEdit8 with the company's active ledgers in the 'Bank Accounts' or 'Cash on
    ''' Hand' subgroups, sorted by name. Each item is a LedList carrying the ledger name and ID. The
    ''' return value is always Nothing.
    ''' </summary>
    Private Function FindCashBankLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim constr As String
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(constr)
            conn.Open()
            Dim strsql As String
            Dim Psrl As Byte = 0
            strsql = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR GrpMast.SubGroup IN ('Cash on Hand')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlClient.SqlCommand(strsql, conn)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            Dim rdr As SqlClient.SqlDataReader
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                While rdr.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(rdr("ledgername"), rdr("ledgerid")))
                End While
                ' Selecting index 0 fires SelectedIndexChanged. Unless IsDataLoading is set, that
                ' handler sets BankCashLedgerID to the first ledger's ID.
                ComboBoxEdit8.SelectedIndex = 0
            End If
        End Using
        Return Nothing
    End Function

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' The ledger list is cleared and reloaded every time the box gets focus, so the selection
        ' falls back to the first ledger by name, except that an existing receipt keeps its ledger.
        Dim savedLedgerID = BankCashLedgerID
        ' The reload's selection of index 0 overwrites BankCashLedgerID through
        ' SelectedIndexChanged, which is why the ID is copied before the call.
        FindCashBankLedgers()
        If ReceiptID > 0 Then SelectLedger(ComboBoxEdit8, savedLedgerID)
        ComboBoxEdit8.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' While IsDataLoading is set, index changes are ignored so the stored ledger ID is not
        ' replaced.
        If IsDataLoading = True Then Exit Sub

        ' SelectedIndex is -1 when the list has just been cleared or has no selection, so no item
        ' can be read.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim item As LedList = ComboBoxEdit8.Properties.Items.Item(ComboBoxEdit8.SelectedIndex)
        BankCashLedgerID = item.ItemData()
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is collapsed so the next key does not
        ' replace all of it.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' For a new receipt (ReceiptID 0), the second date is set to the receipt date. An
            ' existing receipt skips the party name and goes straight to the ledger box.
            If ReceiptID = 0 Then
                DateEdit2.DateTime = DateEdit1.DateTime
            End If
            If ReceiptID > 0 Then
                ComboBoxEdit8.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Focus order continues from the ledger box through TextEdit1 and DateEdit2 to the
            ' payment amount.
            DateEdit2.Focus()
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub CustReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LoadFrom is True, LoadSettings is skipped, ComboBoxEdit6 is hidden and the grid's
        ' current cell is cleared.
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only a leading number, so empty or non-numeric text counts as zero and is
            ' rejected. The box is reset to "0.00" and the warning starts blinking.
            If Val(TextEdit7.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER PAYMENT..!!"
                Timer1.Enabled = True
                MsgBox("Please Type CUSTOMER PAYMENT..!!", MsgBoxStyle.Information, "CUSTOMER PAYMENT..?!")
                TextEdit7.Text = "0.00"
                TextEdit7.Focus()
            Else
                ' Numeric text is formatted as-is. Other text is first reduced to its Val, so
                ' "12abc" becomes 12 and then "12.00". Formatting uses two decimals and the
                ' system's grouping, so "1500" may become "1,500.00".
                TextEdit7.Text = FormatNumber(If(IsNumeric(TextEdit7.Text), TextEdit7.Text, CStr(Val(TextEdit7.Text))), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                ' Once the amount is normalized, CalcBalRecdAmt runs and focus moves on to
                ' ComboBoxEdit2.
                CalcBalRecdAmt()
                ComboBoxEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        ' Focus stays in the amount box until Val of the text is positive. The "0.00" reset
        ' therefore cannot be left as it is.
        If Val(TextEdit7.Text) <= 0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub
End Class
