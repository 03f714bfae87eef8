' Prepares the cash purchase bill form and handles the keyboard flow at the top of the bill. The
' Load event or LoadFromDaybook runs LoadSettings, which resets the bill's form-level state,
' points the table adapters at the configured database, reads company switches from compmast and
' then takes the next bill number, so those switches must be read before NextOrderNo runs. The
' LoadFrom flag tells the Load event whether LoadSettings has already run. After the date is
' entered, the supplier box drives the flow: focus fills the party list, and Enter or Tab either
' makes the bill a cash bill, copies the chosen party, or opens the address fields for a typed
' name, then shows the ledger balance.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the form on an existing entry. Settings are loaded first so DataReload starts from
    ''' reset state. LoadFrom then makes the Load event skip LoadSettings, which would otherwise
    ''' clear what DataReload filled.
    ''' </summary>
    Friend Sub LoadFromDaybook(ExEntryRefNo As Integer, VType As String, CallFrom As Byte)
        LoadSettings()

        LoadFrom = True

        DataReload(ExEntryRefNo, CallFrom)

    End Sub

    ''' <summary>
    ''' Puts the form into a blank new-bill state. It is also run again after ToolStripButton1
    ''' rebuilds the controls, so every value a bill depends on has to be reset here.
    ''' </summary>
    Private Sub LoadSettings()

        Me.Text = FText("Cash Purchase Bill")

        LoadPurGridColsType()

        FindVouchers("Purchase")

        CurBalance.GetAllLedgerBalanceUpdated()

        ReleasePurDC()

        ' All four adapters get the same AppSettings connection string before any fill runs,
        ' because the party list filled in TextEdit2_GotFocus depends on TAPartyMastQuery pointing
        ' at this database.
        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' The voucher choice can only be changed when more than one voucher is listed; with one
        ' item or none the box stays disabled.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If

        ' Clears the party, ledger and transaction state of any previous bill. DisType starts as
        ' "LESS" and PriceGrp starts empty until a supplier row supplies its own values.
        LedgerID = 0
        SupDisPer = 0
        SupplierID = 0
        ItemMasterGridIDX = 0
        DisType = "LESS"
        PriceGrp = ""
        PurchaseBillID = 0
        PurChaseLedgerID = 0
        TransID = 0
        TransRefNumber = 0
        CashLedgerID = 0
        CashLedgerName = ""

        ' UpdatePrice is reset to False here because IsSalesDescFromPurchase only overwrites it
        ' when the company row exists.
        IsUsePurchaseItems = False
        UpdatePrice = False

        'Check Purchase Items Description
        UsePurItemDesc = IsPurDescFound()

        'Check Transfer Purchase Item Description to Sales Item master
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        ' When True, the party list in TextEdit2_GotFocus shows customers and suppliers together.
        UseCustSupList = CheckIfSupCustListTogether()

        ' IsDummyBill must be False before NextOrderNo, which passes it as the isotherbill filter.
        ' SeparateCashBillNo, set by IsSalesDescFromPurchase above, must also be known by then.
        IsDummyBill = False

        PurBillNumber = NextOrderNo()

        Label3.Text = PurBillNumber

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

        ' Each date picker is limited to the range from CSFromDate to CSToDate and defaults to
        ' CSLastDate, so a bill cannot be dated outside that period.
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
        ' Shows the purchase total for the month of the default bill date. DateEdit1_KeyDown
        ' refreshes it when the date changes.
        LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' Only a warning is shown. Loading goes on, so the form still opens without a purchase
        ' ledger.
        If IsPurchaseLedgerFound() = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

    End Sub

    ''' <summary>
    ''' Returns the highest Journal entryrefno for this company and year plus one, or 1 when none
    ''' exist. For example, a last entry of 57 gives 58. If an error occurs, a message is shown and
    ''' the function returns its default of 0.
    ''' </summary>
    Private Function LoadJournalNo() As Integer

        Try
            Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using myConnection As New SqlConnection(myConnectionString)
                myConnection.Open()
                Dim sqlquery As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=@compid and year=@year order by entryrefno DESC"
                Dim myCommand As New SqlCommand(sqlquery, myConnection)
                myCommand.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                myCommand.Parameters.AddWithValue("@year", CurAcYear)
                Dim DrResult As SqlDataReader = myCommand.ExecuteReader()

                Using (DrResult)
                    If DrResult.HasRows Then
                        DrResult.Read()
                        LoadJournalNo = DrResult.Item("entryrefno") + 1
                    Else
                        LoadJournalNo = 1
                    End If
                End Using
                myConnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

    End Function

    ''' <summary>
    ''' Reads three company switches in one query. UpdatePrice and SeparateCashBillNo are set as
    ''' side effects, and the salesdescfrpurchase flag is returned. With no compmast row, the return
    ''' value is False and the two side-effect fields keep their earlier values.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim myCommand As New SqlCommand("SELECT updatepurprice, salesdescfrpurchase, sepcashbillslno FROM compmast WHERE compid=@compid", myConnection)
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim DrResult As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With DrResult
                If .HasRows Then
                    .Read()
                    UpdatePrice = .Item("updatepurprice")
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                    SeparateCashBillNo = .Item("sepcashbillslno")
                End If
            End With
        End Using

        Return IsSalesDescFromPurchase

    End Function

    ''' <summary>
    ''' Switching visibility on every tick makes the status label blink while the timer runs. The
    ''' supplier handlers stop the timer and hide the label once a party is settled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = False
        Else
            ToolStripStatusLabel1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Closing by the window frame and closing through the Exit menu both run the same release,
    ''' dispose and flush sequence.
    ''' </summary>
    Private Sub PurchaseBillCash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ReleasePurDC()
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' LoadFrom is True only when LoadFromDaybook opened the form. In that case settings are
    ''' already loaded, so only the display is adjusted and no grid cell is selected.
    ''' </summary>
    Private Sub PurchaseBillCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the form in place. Disposing a control removes it from Controls, so repeatedly
    ''' disposing index 0 empties the collection. InitializeComponent then recreates the designer
    ''' controls, and LoadSettings resets the bill.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Returns the company's puritemdescription flag, or False when no compmast row is found.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim myCommand As New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", myConnection)
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim DrResult As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With DrResult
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

    ''' <summary>
    ''' Delete from the menu runs the same handler as ToolStripButton2.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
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
    ''' Takes the highest purbillrefno for this company, year and isotherbill value, and adds one.
    ''' For example, a last bill of 41 gives 42, and no bills give 1. When SeparateCashBillNo is
    ''' set, only "Cash Bill" rows are counted, so cash bills are numbered on their own.
    ''' </summary>
    Private Function NextOrderNo() As Integer

        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim sqlquery As String = ""
            If SeparateCashBillNo = False Then
                sqlquery = "SELECT TOP 1 purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and CompID =@compid" _
                            & " and year=@year ORDER BY purbillrefno DESC"
            Else
                sqlquery = "SELECT TOP 1 purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and CreditCash='" & "Cash Bill" & "' and CompID =@compid" _
                            & " and year=@year ORDER BY purbillrefno DESC"
            End If
            Dim myCommand As New SqlCommand(sqlquery, myConnection)
            ' The bill flag is passed as its string form, "True" or "False", to match the
            ' isotherbill column.
            myCommand.Parameters.AddWithValue("@isotherbill", CStr(IsDummyBill))
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            myCommand.Parameters.AddWithValue("@year", CurAcYear)

            Dim DrResult As SqlDataReader = myCommand.ExecuteReader()

            If DrResult.HasRows = True Then
                DrResult.Read()
                NextOrderNo = DrResult.Item("purbillrefno") + 1
            Else
                NextOrderNo = 1
            End If
        End Using

    End Function

    ''' <summary>
    ''' Numbers only isotherbill='True' bills for this company and year, whatever their CreditCash
    ''' value, starting at 1 when none exist.
    ''' </summary>
    Private Function NextDummyBillNo() As Integer

        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim sqlquery As String = "SELECT TOP 1 purbillrefno FROM purbillmain WHERE isotherbill='True' and CompID =@compid" _
                        & " and year=@year ORDER BY purbillrefno DESC"

            Dim myCommand As New SqlCommand(sqlquery, myConnection)
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            myCommand.Parameters.AddWithValue("@year", CurAcYear)

            Dim DrResult As SqlDataReader = myCommand.ExecuteReader()

            If DrResult.HasRows = True Then
                DrResult.Read()
                NextDummyBillNo = DrResult.Item("purbillrefno") + 1
            Else
                NextDummyBillNo = 1
            End If
        End Using

    End Function

    ''' <summary>
    ''' If the whole date text is selected, the selection is cleared so the next key edits the date
    ''' instead of replacing it.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            TextEdit2.Focus()
            ' Enter or Tab confirms the date. The month total is recalculated for it, and
            ' DateEdit2 takes the same date.
            LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)
            DateEdit2.DateTime = DateEdit1.DateTime
        End If
    End Sub

    ''' <summary>
    ''' Fills the party grid whenever the supplier box gets focus. A blank box lists every party of
    ''' the type, while text narrows the list through the Like query. UseCustSupList decides whether
    ''' customers are listed along with suppliers.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Errors go to L0. There, error 13 (type mismatch) resumes at the next statement, so one
        ' bad value does not stop the rest of the handler, and any other error is shown.
        On Error GoTo L0
        ' Up or Down moves into the party grid only when it has rows, so the arrow keys can browse
        ' the list.
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' A blank supplier box turns the bill into a cash bill. A cash ledger must exist
            ' first, or the handler stops before changing anything.
            If Trim(TextEdit2.Text) = "" Then
                If IsCashLedgerFound() = False Then
                    MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                    Exit Sub
                End If

                ' A cash bill has no party: the address is cleared, SupplierID is 0, and the
                ' ledger comes from FindCashLedgerID.
                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = ""
                TextEdit4.Text = ""
                TextEdit5.Text = ""
                TextEdit6.Text = ""
                SupplierID = 0
                FindCashLedgerID()
                PriceGrp = ""
                TextEdit26.Focus()
                If ShowBalOnEntryDate = True Then
                    ' CurLedBalance gives amount and text pairs. The label is rewritten for each
                    ' pair, so the last one enumerated is shown. The balance is as of the bill
                    ' date when ShowBalOnEntryDate is set, and as of CSToDate otherwise.
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView

                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    FindCashLedgerID()
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    ' The TDS flag is checked on LedgerID as it stands after FindCashLedgerID. TDS
                    ' details are loaded only when that ledger has TDS enabled.
                    IsTDSLedger = IsTDSEnabledLedger(LedgerID)
                    If IsTDSLedger = True Then
                        LoadTDSDetails()
                    End If

                    If ShowBalOnEntryDate = True Then
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(LedgerID, CSToDate, CurAcYear)
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    TextEdit26.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' A name was typed but no party matches it. The address boxes are made editable
                ' and focus moves to the street field so the details can be entered by hand.
                TextEdit3.Properties.ReadOnly = False
                TextEdit4.Properties.ReadOnly = False
                TextEdit5.Properties.ReadOnly = False
                TextEdit6.Properties.ReadOnly = False
                TextEdit3.Focus()

                SupplierID = 0
                FindCashLedgerID()
                PriceGrp = ""
                If ShowBalOnEntryDate = True Then
                    ' In this branch the balance shown is read for CashLedgerID, whereas the other
                    ' two branches use LedgerID.
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
        ' Exit Sub keeps normal execution from running into the error handler below.
        Exit Sub
L0:
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

End Class
