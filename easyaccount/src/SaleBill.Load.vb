' Sets up the sales bill entry form and handles its customer-name lookup. LoadSettings reads
' company flags, points the table adapters at the configured connection string, resets the
' per-bill state, fills the agent, bank and price-list choices, and limits the date pickers to the
' accounting period. A new bill runs LoadSettings from the Load event, while LoadFromDaybook runs
' it first and then sets LoadFrom so that Load skips it. The customer name box refills a party
' grid as the user types, and Enter copies the chosen row into the bill and shows that ledger's
' balance. Closing, Exit and the refresh button all release the sales DC and sales bills.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports EasyAccount.RepClass


Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadSettings runs before DataReload so that its resets to zero and empty happen first and
    ''' cannot wipe the entry's values that DataReload loads. LoadFrom = True then makes
    ''' SaleBill_Load skip a second LoadSettings.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Int32, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        Me.LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom, VType)
    End Sub

    ''' <summary>
    ''' Returns the form to a blank bill: every ID is zeroed, the texts are emptied, and the
    ''' discount type defaults to "LESS".
    ''' </summary>
    Private Sub LoadSettings()

        Me.Text = GeneralSetting.FText("Sales Bill Entry")
        Me.UpdatePrice = False

        ' Besides the description flag, this call sets UpdatePrice, the print format, the
        ' numbering flags, the sub-unit flag and the visibility of two tabs. It must run before
        ' NextOrderNo, which reads SeparateCashBillNo and IsSingleNumberSystem.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        LoadSalesGridColsType()
        ' Every adapter gets the connection string here, before any Fill call on it.
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = CS
        TALedMastQuery.Connection.ConnectionString = CS
        TAPartyMastQuery.Connection.ConnectionString = CS
        TASalesOrderSelDetail.Connection.ConnectionString = CS
        TAPurBillAllDetail.Connection.ConnectionString = CS
        TAGodownMast.Connection.ConnectionString = CS
        TASalesBillItemLastPrices.Connection.ConnectionString = CS
        Me.LedgerID = 0
        CustomerID = 0
        AgentLedgerID = 0
        Me.SalesExID = 0
        Me.IsPaid = False
        Me.ItemMasterGridIDX = 0
        Me.PriceGrp = ""
        SalesBillID = 0
        SalesLedgerID = 0
        Me.TransID = 0
        ExTransRefNumber = 0
        ExRefNo = ""
        Me.DGVLoad = False
        CashLedgerId = 0
        DisType = "LESS"

        CashLedgerName = ""
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        PStr = ""
        BankID = 0

        CustDisPer = 0
        FindVouchers("Sales")
        UseCustSupList = CheckIfSupCustListTogether()
        '---------------- LOAD AGENTS
        LoadAgents()
        '---------------- LOAD AGENT COMMISSION LEDGERS
        LoadAgentCommissionLedgers()

        '---------------- LOAD BANK ACCOUNT NAMES
        LoadBankNames()

        LoadPriceLists()

        ' With more than one voucher name the user picks one first. Otherwise the next bill number
        ' is computed straight away, using whatever ComboBoxEdit11 currently shows as the voucher
        ' name.
        If (ComboBoxEdit11.Properties.Items.Count > 1) Then
            With Me
                Me.GroupControl13.Location = New System.Drawing.Point(125, 3)
                Me.GroupControl13.Visible = True
                Me.ComboBoxEdit11.Focus()
            End With
        Else
            Me.GroupControl13.Visible = False
            Me.TextEdit26.Text = NextOrderNo()
            Me.TextEdit26.Focus()
        End If
        ' The bill date cannot fall outside the accounting period, and it starts at CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate

        '================== LOAD DATE IN FIND CUSTOMER SALES DATE FILTER
        Me.DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit4.DateTime = CSLastDate

        '================== LOAD DATE IN FIND CUSTOMER SALES DATE FILTER
        Me.DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit5.DateTime = CSLastDate

        ' Shows the month's sales total for the bill date. DateEdit1_KeyDown refreshes it when the
        ' date is confirmed.
        LabelControl25.Text = Strings.Format(CurBalance.TotalSalesOfMonth(Me.DateEdit1.DateTime), CSGenDecNos)

        ' This is only a warning; the form still loads without a sales ledger.
        If IsSalesLedgerFound() = False Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create NEW SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

    End Sub
    ''' <summary>
    ''' Reads the compmast row for the current company. If there is no row, the function returns
    ''' False and every other flag keeps its earlier value. Disposing the connection through Using
    ''' also closes it, as CommandBehavior.CloseConnection would.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(CS)
            MyCon.Open()
            Dim MyCommand As New SqlCommand("SELECT updatesalesprice, salesdescfrpurchase, printformat, sepcashbillslno, singlenumbersystem, usesubunit, showtransinfo, ShowAgentInfo FROM compmast WHERE compid=" & MyCompanyID, MyCon)
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    .Read()
                    IsSalesDescFromPurchase = CType(!salesdescfrpurchase, Boolean)
                    SalesPrintFormat = !printformat
                    SeparateCashBillNo = CType(!sepcashbillslno, Boolean)
                    IsSingleNumberSystem = CType(!singlenumbersystem, Boolean)
                    UseSubUnit = CType(!usesubunit, Boolean)
                    XtraTabPage1.PageVisible = CType(!showtransinfo, Boolean)
                    XtraTabPage2.PageVisible = CType(!showagentinfo, Boolean)
                    UpdatePrice = CType(!updatesalesprice, Boolean)
                Else
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Each tick flips the status label's visibility, so it blinks while the timer runs. The
    ''' customer lookup turns the timer on when no party matches and off once one is chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The sales DC and sales bills are released before the form is disposed.
    ''' ExitToolStripMenuItem_Click uses the same order.
    ''' </summary>
    Private Sub SaleBill_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleaseSalesDC()
        ReleaseSalesBills()
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SaleBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A form opened through LoadFromDaybook has already run LoadSettings. Here its bill number
        ' box is disabled and focus starts on the date.
        If Not LoadFrom Then
            LoadSettings()
        Else
            With Me
                .ComboBoxEdit6.Visible = False
                .DataGridView2.CurrentCell = Nothing
                .DateEdit1.Focus()
                .TextEdit26.Enabled = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Fills the price-list choices with each distinct list number, highest first: stored numbers
    ''' 1, 3, 3 and 2 become 3, 2, 1. The text is then set to 0 whether or not 0 is in the list.
    ''' </summary>
    Private Sub LoadPriceLists()
        ComboBoxEdit19.Properties.Items.Clear()
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyCon As New SqlConnection(CS)
            MyCon.Open()
            Dim MyCommand As New SqlCommand("SELECT pricelistno FROM pricelist WHERE compid=" & MyCompanyID & " GROUP BY pricelistno ORDER BY pricelistno DESC", MyCon)
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit19.Properties.Items.Add(.Item("pricelistno"))
                    End While
                Else
                End If
            End With
            ComboBoxEdit19.Text = 0
        End Using
    End Sub
    ''' <summary>
    ''' Refresh disposes every control and rebuilds them with InitializeComponent, then reruns
    ''' LoadSettings, which gives a fresh blank bill. Ledger balances are refreshed and held sales
    ''' DC and bills released afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        Me.LoadSettings()
        CurBalance.GetAllLedgerBalanceUpdated()
        ReleaseSalesDC()
        ReleaseSalesBills()
    End Sub

    ''' <summary>
    ''' Menu items only click the matching toolbar button, so the action runs in one handler.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ViewSalesBillToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewSalesBillToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleaseSalesDC()
        ReleaseSalesBills()
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns the highest stored bill reference number plus one, for the current company and
    ''' accounting year, excluding other bills. With SeparateCashBillNo only "Credit Bill" rows
    ''' count, so cash bills keep their own sequence. Without the single number system, only rows
    ''' with the chosen voucher name count. For example, a highest stored number of 41 gives 42, and
    ''' no rows gives 1.
    ''' </summary>
    Private Function NextOrderNo() As Int32

        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyCon As New SqlConnection(CS)
            MyCon.Open()
            Dim sCommand As String = ""
            If Me.SeparateCashBillNo = False Then
                If Me.IsSingleNumberSystem = False Then
                    sCommand = "SELECT Salesbillrefno FROM Salesbillmain WHERE isotherbill='False' and salesvname =@salesvname and CompID =" & MyCompanyID & " and year=@year ORDER BY Salesbillrefno DESC"
                Else
                    sCommand = "SELECT Salesbillrefno FROM Salesbillmain WHERE isotherbill='False' and CompID =" & MyCompanyID & " and year=@year ORDER BY Salesbillrefno DESC"
                End If
            Else
                If Me.IsSingleNumberSystem = False Then
                    sCommand = "SELECT Salesbillrefno FROM Salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and salesvname =@salesvname and CompID =" & MyCompanyID & " and year=@year ORDER BY Salesbillrefno DESC"
                Else
                    sCommand = "SELECT Salesbillrefno FROM Salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and CompID =" & MyCompanyID & " and year=@year ORDER BY Salesbillrefno DESC"
                End If
            End If
            Dim MyCommand As New SqlCommand(sCommand, MyCon)
            ' A Nothing text or year is sent as an empty string, so the parameter always has a
            ' value.
            MyCommand.Parameters.AddWithValue("@salesvname", If(Me.ComboBoxEdit11.Text, ""))
            MyCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader()

            With MyReader
                If .HasRows Then
                    ' Rows come in descending order, so the first row holds the highest number.
                    .Read()
                    NextOrderNo = CInt(!Salesbillrefno + 1)
                Else
                    NextOrderNo = 1
                End If
            End With
        End Using
    End Function
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        '------------ This Codes Checks Whether The Selected Value Is A Dropdown Value Or Not. IF so Then It Clears The Selection. This is required bcos it messes up with the Enter Key
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0 'UNSELECTS VALUE IF SELECTED
        End If

        ' Enter or Tab moves on to the customer name and recalculates the monthly total for the
        ' confirmed date.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()
            Me.LabelControl25.Text = Strings.Format(CurBalance.TotalSalesOfMonth(Me.DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' The lookup grid is shown and refilled on focus. It lists Customer parties together with
        ' either Contractor or Supplier parties, depending on UseCustSupList. A blank name loads
        ' every such party; otherwise the matching-name query is used.
        PartyMastQueryDataGridView.Visible = True
        If Me.UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo PROC_ERR
        ' Arrow keys hand focus to the grid only when it has rows to move through.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                Me.TextEdit2.Focus()
            End If

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If PartyMastQueryDataGridView.RowCount > 0 Then

                ' Choosing a party always resets the bill to a credit bill and clears the earlier
                ' customer's fields before the grid row is copied.
                ComboBoxEdit9.Text = "Credit Bill"
                ClearCustomerFields()

                With PartyMastQueryDataGridView

                    Me.TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = CType(.Item("partyidcol", .CurrentRow.Index).Value, Int32)
                    Me.LedgerID = CType(.Item("ledgeridcol", .CurrentRow.Index).Value, Int32)
                    PriceGrp = CType(.Item("pricegroupcol", .CurrentRow.Index).Value, String)
                    Me.TextEdit8.Text = .Item("transportcol", .CurrentRow.Index).Value
                    CustDisPer = CType(.Item("pdiscountcol", .CurrentRow.Index).Value, Decimal)
                    DisType = CType(.Item("distypecol", .CurrentRow.Index).Value, String)
                    ' The due date counts forward from the bill date by the party's due days: a
                    ' bill dated the 10th with 30 due days falls due 30 days later.
                    Me.DateEdit6.DateTime = DateAdd(DateInterval.Day, CType(.Item("duedayscol", .CurrentRow.Index).Value, Int32), Me.DateEdit1.DateTime)

                    ComboBoxEdit8.Focus()

                    ' The balance is taken either on the bill date or at the end of the period, as
                    ' the company setting decides. If the returned dictionary has several entries,
                    ' the label keeps the last one.
                    If CompSetModule.ShowBalOnEntryDate Then
                        Dim CurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, Me.DateEdit1.DateTime, CurAcYear)
                        For Each Item As KeyValuePair(Of Decimal, String) In CurBal
                            Me.LabelControl24.Text = Strings.Format(Item.Key, CSGenDecNos) & " " & Item.Value
                        Next
                    Else
                        Dim CurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each Item As KeyValuePair(Of Decimal, String) In CurBal
                            Me.LabelControl24.Text = Strings.Format(Item.Key, CSGenDecNos) & " " & Item.Value
                        Next
                    End If
                    '===================== HIDE LISTBOX
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False

                End With

            Else
                ' With no matching party the name is cleared, the status label starts blinking,
                ' and focus returns to the box.
                TextEdit2.Text = ""
                Me.ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                Me.TextEdit2.Focus()

            End If

        End If
        Exit Sub
PROC_ERR:
        ' Error 13 is a type mismatch, such as an empty grid cell copied into a text or number.
        ' Resume Next skips just that field and carries on copying the rest. Any other error shows
        ' its number and description and ends the handler.
        If Err.Number = 13 Then
            Resume Next
        Else : MsgBox(CType(Err.Number, String) & " - " & Err.Description)
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text entered so far.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged

        ' Refilters the party grid on every edit, using the same four query choices as the focus
        ' handler.
        If Me.UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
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

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Blocks leaving the name box while it is blank or the grid has no matching party, so a
        ' bill cannot move on without a party.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True

            Me.TextEdit2.Focus()

        End If
    End Sub

End Class
