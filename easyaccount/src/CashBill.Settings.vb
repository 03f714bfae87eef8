' Sets up the cash bill form. It clears the state kept for each bill and points the table adapters
' at the configured connection string. It fills the agent and agent-commission combos from the
' ledger tables and reads company options from compmast into form fields. LoadFromDaybook must run
' LoadSettings before DataReload, because LoadSettings resets all of this state, including
' LoadFrom.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadFrom is set only after LoadSettings returns, because LoadSettings clears it to False.
    ''' Swapping the two calls would leave DataReload seeing False.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Integer)
        LoadSettings()
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom, VType)
    End Sub

    ''' <summary>
    ''' Resets the form to a blank bill for the current company and accounting year, then loads the
    ''' lookup lists, date limits and monthly total.
    ''' </summary>
    Private Sub LoadSettings()
        Text = FText("Cash Bill")
        ' This False is only a default. IsSalesDescFromPurchase, called on the next line,
        ' overwrites UpdatePrice whenever the company row exists.
        UpdatePrice = False
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        ' All five adapters read the same app setting key, so they all work against one database.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillAllDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        IsDummyBill = False

        GetAllLedgerBalanceUpdated()

        ' These fields hold the state of one bill. They return to empty or zero each time the
        ' settings load, and discount type defaults to "LESS".
        PStr = ""
        CustomerID = 0
        DisType = "LESS"

        SalesExID = 0
        IsPaid = False
        CustDisPer = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        SalesBillID = 0
        SalesLedgerID = 0
        TransID = 0
        ExTransRefNumber = 0
        ExRefNo = ""
        DataLoad = True
        CashLedgerName = ""
        CashLedgerID = 0
        AgentLedgerID = 0
        AgentComLedgerID = 0
        ExJournalNumber = 0
        LoadFrom = False

        LoadPriceLists()
        LoadAgents()
        LoadAgentCommissionLedgers()

        UseCustSupList = CheckIfSupCustListTogether()

        LoadSalesGridColsType()

        FindVouchers("Sales")

        ' The combo is enabled only when it holds two or more items. With a single item there is
        ' nothing to choose, so it stays locked.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If
        TextEdit26.Text = NextOrderNo()
        ' All three date pickers share the range CSFromDate to CSToDate and start at CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        ' This uses DateEdit1, which was set to CSLastDate just above, so the total covers the
        ' month of that date.
        LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' A missing cash or sales ledger only shows a warning, and loading carries on.
        If IsCashLedgerFound() = False Then
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "LEDGER NOT FOUND..!!")
        End If
        If IsSalesLedgerFound() = False Then
            MsgBox("Sales Ledger Not Found..! Please Create NEW SALES LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "LEDGER NOT FOUND..!!")
        End If

        TextEdit26.Focus()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit12 with active ledgers in the Agents group under Sundry Payable, for the
    ''' current company and year, sorted by name. Each item is a LedList holding the ledger name and
    ''' ID. The combo is cleared first, so it ends up empty when no row matches.
    ''' </summary>
    Private Sub LoadAgents()
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using salesagentconn As New SqlConnection(connectionstring)
            salesagentconn.Open()
            Dim strtsql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) and (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim salesagentlistcmd As New SqlCommand(strtsql, salesagentconn)
            salesagentlistcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            salesagentlistcmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim salesagentlistrd As SqlDataReader = salesagentlistcmd.ExecuteReader
            ComboBoxEdit12.Properties.Items.Clear()
            If salesagentlistrd.HasRows Then
                Do While salesagentlistrd.Read()
                    With ComboBoxEdit12
                        .Properties.Items.Add(New LedList(salesagentlistrd.Item("ledgername"), salesagentlistrd.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Works like LoadAgents, but fills ComboBoxEdit17 from the Agent Commission group under
    ''' Indirect Expenses.
    ''' </summary>
    Private Sub LoadAgentCommissionLedgers()
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using salesagentconn As New SqlConnection(connectionstring)
            salesagentconn.Open()
            Dim strtsql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Indirect Expenses')) AND (GrpMast.GroupName IN ('Agent Commission')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim salesagentlistcmd As New SqlCommand(strtsql, salesagentconn)
            salesagentlistcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            salesagentlistcmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim salesagentlistrd As SqlDataReader = salesagentlistcmd.ExecuteReader
            ComboBoxEdit17.Properties.Items.Clear()
            If salesagentlistrd.HasRows Then
                Do While salesagentlistrd.Read()
                    With ComboBoxEdit17
                        .Properties.Items.Add(New LedList(salesagentlistrd.Item("ledgername"), salesagentlistrd.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Reads the salesagent flag from the company row. If no row is found, the function keeps its
    ''' default of False.
    ''' </summary>
    Private Function IsSalesAgentAccount() As Boolean
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sageconn As New SqlConnection(connectionstring)
            sageconn.Open()
            Dim sageset As New SqlCommand("SELECT salesagent FROM compmast WHERE compid=@CompID", sageconn)
            sageset.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim sageread As SqlDataReader = sageset.ExecuteReader(CommandBehavior.CloseConnection)
            With sageread
                If .HasRows Then
                    .Read()
                    IsSalesAgentAccount = .Item("salesagent")
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Returns the salesdescfrpurchase flag and, from the same row, also sets CashPriceOption,
    ''' UpdatePrice, SalesPrintFormat and SeparateCashBillNo. It also sets whether the agent tab is
    ''' visible. Only the first row is read. With no row, these fields keep their earlier values and
    ''' the result is False.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sdpconn As New SqlConnection(connectionstring)
            sdpconn.Open()
            Dim sdpset As New SqlCommand("SELECT CashBillPrice, salesdescfrpurchase, printformat, sepcashbillslno, singlenumbersystem, updatesalesprice, showtransinfo, ShowAgentInfo FROM compmast WHERE compid=@CompID", sdpconn)
            sdpset.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim sdpread As SqlDataReader = sdpset.ExecuteReader(CommandBehavior.CloseConnection)
            With sdpread
                If .HasRows Then
                    .Read()
                    CashPriceOption = .Item("CashBillPrice")
                    UpdatePrice = .Item("updatesalesprice")
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                    SalesPrintFormat = .Item("printformat")
                    SeparateCashBillNo = .Item("sepcashbillslno")
                    ' The agent tab page is shown or hidden by the showagentinfo column.
                    XtraTabPage2.PageVisible = .Item("showagentinfo")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Each tick flips the status label's visibility, so the label blinks at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The form is disposed while it closes, and FlushMemory runs after that.
    ''' </summary>
    Private Sub CashBill_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub


End Class
