Imports System.Configuration
Partial Public Class SalesQuote
    Inherits Form
#Region " Windows Form Designer generated code "

#End Region
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Pro forma Invoice")
        LoadSalesGridColsType()
        ' All five table adapters read the same "MyConnectionString" app setting, so they all
        ' share one database.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesOrderSelDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillAllDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Zeroing these IDs and clearing the text fields means the form starts with no ledger,
        ' customer, agent, bill or bank selected.
        LedgerID = 0
        CustomerID = 0
        AgentLedgerID = 0
        SalesPrintFormat = "Report"
        SalesExID = 0
        ItemMasterGridIDX = 0
        CustDisPer = 0
        PriceGrp = ""
        SalesBillID = 0
        SalesLedgerID = 0
        DGVLoad = False
        TextBox1.Text = ""
        TextBox2.Text = ""
        DisType = "LESS"
        PStr = ""
        BankID = 0
        FindVouchers("Sales")
        LoadBankNames()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        UseCustSupList = CheckIfSupCustListTogether()
        LoadAgents()
        LoadAgentCommissionLedgers()
        LoadPriceLists()
        ' The picker is shown only when ComboBoxEdit11 has more than one item; with zero or one
        ' item it stays hidden and the next order number is filled in straight away.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            GroupControl13.Location = New Point(125, 3)
            GroupControl13.Visible = True
            ComboBoxEdit11.Focus()
        Else
            GroupControl13.Visible = False
            TextEdit26.Text = NextOrderNo()
            TextEdit26.Focus()
        End If
        ' Each of these three date editors is limited to CSFromDate through CSToDate and starts at
        ' CSLastDate, while DateEdit3 and DateEdit2 get the start date but no limits.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit3.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
        ' This must come after DateEdit1.DateTime is set, because the month total is based on that
        ' date.
        LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' A missing sales ledger only raises a warning, and loading carries on.
        If Not IsSalesLedgerFound() Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create NEW SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If
        ' The grid column setup runs a second time, after all the lookups above have loaded.
        LoadSalesGridColsType()

        ReleaseSalesDC()
        ReleaseSalesBills()
    End Sub
End Class
