' Sets up and drives the header of the purchase bill entry form: settings, the next bill number
' and the choice of supplier. LoadSettings runs on load unless LoadFrom is set, and runs again
' after ToolStripButton1 rebuilds the controls. It clears the shared form fields and reads company
' flags from compmast. Only then does it compute the bill number, because the numbering depends on
' one of those flags. TextEdit2 refills a filtered party list as the user types, and Enter or Tab
' in the text box or the grid copies the current row into the address fields, IDs, price group and
' discount, then shows the ledger balance and loads TDS details where the ledger needs them.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings the form to a fresh-bill state. The flag reads must come after the field resets,
    ''' because IsSalesDescFromPurchase overwrites UpdatePrice. They must also come before
    ''' NextOrderNo, which reads SeparateCashBillNo to choose its query.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Purchase Bill Entry")
        LoadPurGridColsType()

        FindVouchers("Purchase")

        GetAllLedgerBalanceUpdated()

        ReleasePurDC()

        ' All six table adapters used by the form point at the same connection string from the
        ' application settings, so every list reads the same database.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurOrderSelDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillItemLastPrices.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' The combo is enabled only when it offers a real choice; with one item or none it stays
        ' disabled.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If

        ' Clears the IDs and values left from a previous bill. DisType falls back to LESS and the
        ' supplier discount to zero until a supplier is chosen.
        LedgerID = 0
        SupplierID = 0
        AgentLedgerID = 0
        AgentComLedgerID = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        PurchaseBillID = 0
        PurChaseLedgerID = 0
        TransID = 0
        TransRefNumber = 0
        CashLedgerID = 0
        ExJournalNumber = 0
        CashLedgerName = ""
        DisType = "LESS"
        SupDisPer = 0
        IsUsePurchaseItems = False
        UpdatePrice = False

        ' Order matters here. IsSalesDescFromPurchase also sets UpdatePrice and SeparateCashBillNo
        ' as side effects, so the UpdatePrice reset above must stay before it and NextOrderNo
        ' below must stay after it.
        UsePurItemDesc = IsPurDescFound()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        UseCustSupList = CheckIfSupCustListTogether()

        ' The proposed number is shown in Label3; NextOrderNo explains how it is derived.
        PurBillNumber = NextOrderNo()

        Label3.Text = PurBillNumber

        LoadAgents()
        LoadAgentCommissionLedgers()

        ' TDS state is cleared here and filled again by LoadTDSDetails only when a chosen
        ' supplier's ledger is TDS-enabled.
        IsTDSLedger = False
        TDSPercent = 0
        TDSJournalNo = 0
        PartyTDSID = 0
        TDSLedgerName = ""
        TDSLedgerID = 0
        TDSLedgerType = ""
        TDSLowerAmount = 0
        PreBillAmt = 0
        PreTDSDedAmount = 0

        ' The four date pickers share one allowed range, from CSFromDate to CSToDate, and each
        ' starts at CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit1.Focus()

        ' Shows the purchase total for the month of the bill date. DateEdit1_KeyDown refreshes it
        ' when the date is confirmed.
        LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' This is only a warning: the form still opens, and the message title says that saving
        ' will not work without a purchase ledger.
        If IsPurchaseLedgerFound() = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If
    End Sub

    ''' <summary>
    ''' Reads three company flags from compmast in one query. The salesdescfrpurchase flag becomes
    ''' the return value, while updatepurprice and sepcashbillslno are written straight into
    ''' UpdatePrice and SeparateCashBillNo. With no row for MyCompanyID the function returns False
    ''' and both fields keep their current values.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim CompanyServer As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using CompanyConnection As New SqlClient.SqlConnection(CompanyServer)
            CompanyConnection.Open()

            Dim mySqlcmd As New SqlClient.SqlCommand("SELECT updatepurprice, salesdescfrpurchase, sepcashbillslno FROM compmast WHERE compid=@compid", CompanyConnection)
            mySqlcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim cmdrdr As SqlDataReader = mySqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With cmdrdr
                If .HasRows Then
                    .Read()
                    UpdatePrice = .Item("updatepurprice")
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                    SeparateCashBillNo = .Item("sepcashbillslno")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Blinks the status message by toggling its visibility on every tick. The supplier handlers
    ''' start the timer when no supplier is found, and they stop it and hide the label once one is
    ''' chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same release, dispose and FlushMemory sequence as the Exit menu item.
    ''' </summary>
    Private Sub PurchaseBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleasePurDC()

        Me.Dispose()

        FlushMemory()
    End Sub

    Private Sub PurchaseBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LoadFrom is set, LoadSettings is skipped, so none of the resets, flag reads or bill
        ' numbering run. Only ComboBoxEdit6 is hidden, and the grid is left with no current cell.
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the screen for a fresh bill. Old components and controls are disposed before
        ' InitializeComponent rebuilds them. LoadSettings then proposes a new bill number.
        components.Dispose()
        ' Disposing a child control removes it from Controls, so the item at index 0 is a
        ' different control on each pass. The loop ends once the collection is empty.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()

        InitializeComponent()

        LoadSettings()
    End Sub

    ''' <summary>
    ''' Returns the puritemdescription flag for MyCompanyID from compmast, or False when the company
    ''' row is missing.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim CompanyServer As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using CompanyConnection As New SqlClient.SqlConnection(CompanyServer)
            CompanyConnection.Open()

            Dim mySqlcmd As New SqlClient.SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", CompanyConnection)
            mySqlcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim cmdrdr As SqlDataReader = mySqlcmd.ExecuteReader(CommandBehavior.CloseConnection)

            With cmdrdr
                If .HasRows Then
                    .Read()
                    IsPurDescFound = .Item("puritemdescription")
                End If
            End With
        End Using
    End Function

    Private Sub OpenPurchaseBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPurchaseBillToolStripMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ' PerformClick runs the button's own Click handler, so deleting from the menu and from the
        ' toolbar share one code path.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ViewPurchaseBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPurchaseBillToolStripMenuItem.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleasePurDC()

        Me.Dispose()

        FlushMemory()
    End Sub

    ''' <summary>
    ''' Proposes the next bill number as the highest purbillrefno for this company and CurAcYear,
    ''' plus one. For example, if the last bill is 41 the result is 42, and with no bills yet it is
    ''' 1. When SeparateCashBillNo is set, only rows marked Credit Bill are counted, so other bills
    ''' do not advance this sequence.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim CompanyServer As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using CompanyConnection As New SqlClient.SqlConnection(CompanyServer)
            CompanyConnection.Open()

            Dim qrystr As String = ""

            If SeparateCashBillNo = False Then
                qrystr = "SELECT TOP 1 purbillrefno FROM purbillmain WHERE CompID =@compid and year=@year ORDER BY purbillrefno DESC"
            Else
                qrystr = "SELECT TOP 1 purbillrefno FROM purbillmain WHERE CreditCash='Credit Bill' and CompID =@compid and year=@year ORDER BY purbillrefno DESC"
            End If

            Dim mySqlCmd As New System.Data.SqlClient.SqlCommand(qrystr, CompanyConnection)
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            mySqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim CmdRd As System.Data.SqlClient.SqlDataReader

            CmdRd = mySqlCmd.ExecuteReader

            With CmdRd
                If .HasRows Then
                    .Read()
                    NextOrderNo = .Item("purbillrefno") + 1
                Else
                    NextOrderNo = 1
                End If
            End With
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is cleared so that the next key does
        ' not replace all of it.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = Nothing

        ' Confirming the bill date moves to the supplier name, recomputes the month total for the
        ' new date and copies the date into DateEdit2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)

            DateEdit2.DateTime = DateEdit1.DateTime
        End If
    End Sub

    ''' <summary>
    ''' Shows the party list and fills it on entry. UseCustSupList decides whether both customers
    ''' and suppliers are listed, or suppliers only. Blank text after trimming loads the full list;
    ''' otherwise the typed text, untrimmed, goes to the Like query. A fill error is shown in a
    ''' message box and does not stop the form.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(sender As Object, e As EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrHand

        ' Up or Down hands the keyboard to the list so that a row can be picked. With an empty
        ' list, focus stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then

                ' Picking a supplier from the name box always makes the bill a credit bill; the
                ' grid's own Enter handler does not set this.
                ComboBoxEdit9.Text = "Credit Bill"

                With Me.PartyMastQueryDataGridView
                    LedgerID = 0
                    PriceGrp = ""
                    SupDisPer = 0
                    ' Every value is read from the grid's current row, so the supplier taken is
                    ' whichever row is current when Enter or Tab is pressed.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value

                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value

                    SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value

                    Label4.Text = "TIN : " & .Item("tincol", .CurrentRow.Index).Value

                    ' TDS details are loaded only when the ledger is TDS-enabled.
                    IsTDSLedger = IsTDSEnabledLedger(LedgerID)
                    If IsTDSLedger = True Then
                        LoadTDSDetails()
                    End If

                    ' CurLedBalance returns the balance as a dictionary from amount to text. The
                    ' loop writes the label once per entry, so with several entries the last one
                    ' is what stays shown. ShowBalOnEntryDate chooses between the balance at the
                    ' bill date and the balance at CSToDate, the end of the allowed date range.
                    If ShowBalOnEntryDate = True Then
                        Dim myBalanceDic As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In myBalanceDic
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim myBalanceDic As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In myBalanceDic
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    ' With the supplier taken, focus moves on to TextEdit26, and the list and any
                    ' blinking status message are hidden.
                    TextEdit26.Focus()

                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With an empty list, the name is cleared, the blinking status message starts and
                ' focus returns here, so the user cannot move on without a supplier.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                TextEdit2.Focus()
            End If
        End If

        Exit Sub
ErrHand:
        ' Error 13 is a type mismatch, for example a DBNull cell assigned to a String or numeric
        ' field. Resume Next skips just that assignment, so the field keeps the value it had
        ' before; for the ledger, price group and discount that is the default set before the reads.
        ' Any other error shows a message and leaves the sub, so the remaining fields and the
        ' focus change are not applied.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refills the list on every change with the same four queries as GotFocus, so the grid follows
    ''' what is typed.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch Exp As Exception
                    MessageBox.Show(Exp.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Leaving the name box is cancelled while the list is empty or the name is blank, which
        ' keeps focus here until a supplier can be taken.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Takes the supplier from the grid's current row when Enter or Tab is pressed there. Unlike
    ''' TextEdit2_KeyDown, it does not set the bill type or zero the ledger and price group first.
    ''' It also shows the balance before checking TDS.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrHand

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.PartyMastQueryDataGridView
                ' Discount and type are put back to their LoadSettings defaults before the reads.
                SupDisPer = 0
                DisType = "LESS"
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value

                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value

                SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value

                Label4.Text = "TIN : " & .Item("tincol", .CurrentRow.Index).Value

                ' The name is set last, because TextChanged refills the grid and moves the current row.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                If ShowBalOnEntryDate = True Then
                    Dim myBalanceDic As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In myBalanceDic
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    Dim myBalanceDic As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In myBalanceDic
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If

                IsTDSLedger = IsTDSEnabledLedger(LedgerID)
                If IsTDSLedger = True Then
                    LoadTDSDetails()
                End If

                ' Focus moves on to TextEdit26, and the list and blinking message are hidden,
                ' which ends the supplier selection.
                TextEdit26.Focus()

                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End With
        End If

        Exit Sub
ErrHand:
        ' Same rule as in TextEdit2_KeyDown. A mismatched cell is skipped; discount and type keep the
        ' default set before the reads, other fields keep the old value.
        ' Other errors abort the rest of the selection.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
