Partial Class Main
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.QuickStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.BackUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageFinancialYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.ForecastCashFlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateABudgetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StockItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeProductPriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.GodownMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.SupportListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MastersDataListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.CustomerQuotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrderEstimateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeliveryChallanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RetailSaleBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.ReToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.PriceLevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupplierHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator
        Me.PurchaseOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.PaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator
        Me.PriceLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupplierListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountsHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.jouToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator
        Me.DayBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfitLossAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator
        Me.CreateStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.AuditorDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuditorHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator
        Me.OfficeDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpolyeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator
        Me.AttendanceTimeSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.NewStockItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KitMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelComp = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpVideoIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountsQuickTutorialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyaccountQuickViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripSeparator
        Me.CustomerFeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendErrorReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TechnicalSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutEasyaccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripSeparator
        Me.StockMovementAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGodownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GodownStockTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GodownwiseStockSummeryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem44 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem52 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem59 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem60 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem62 = New System.Windows.Forms.ToolStripSeparator
        Me.AccountListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem63 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem64 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelAccounts = New System.Windows.Forms.Panel
        Me.PanelJobWork = New System.Windows.Forms.Panel
        Me.PanelCustomer = New System.Windows.Forms.Panel
        Me.PanelAuditor = New System.Windows.Forms.Panel
        Me.PanelPayroll = New System.Windows.Forms.Panel
        Me.PanelReports = New System.Windows.Forms.Panel
        Me.PanelSup = New System.Windows.Forms.Panel
        Me.PanelSide = New System.Windows.Forms.Panel
        Me.TreeView2 = New System.Windows.Forms.TreeView
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.PurchaseReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatewisePurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseReturnToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator
        Me.SalesReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatewiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrderwiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MaterialMovementChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesReturnToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SoldAgeingReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripSeparator
        Me.DatewiseMaterialUsageReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem65 = New System.Windows.Forms.ToolStripSeparator
        Me.CurrentStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripSeparator
        Me.DCReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem67 = New System.Windows.Forms.ToolStripSeparator
        Me.SalesmanIncentiveReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrePostSalaryReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem68 = New System.Windows.Forms.ToolStripSeparator
        Me.DatewiseProfitReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.LinkLabel25 = New System.Windows.Forms.LinkLabel
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup3 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup4 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup6 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup7 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup8 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup9 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem2 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem8 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem9 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem10 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem11 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem12 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem13 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem14 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem15 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem16 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem17 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem18 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem19 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem20 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem21 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem22 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem23 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem24 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem25 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem26 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem27 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem29 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem28 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem30 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem31 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem32 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem33 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem34 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem35 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem36 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem37 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem38 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem39 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem40 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem41 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem42 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem43 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem44 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem45 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem46 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem57 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem58 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem59 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem60 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem61 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem62 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem63 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem64 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem65 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem66 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem67 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem68 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem69 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem70 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem71 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem72 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem73 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem74 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem75 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem76 = New DevExpress.XtraNavBar.NavBarItem
        Me.Form16AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SinglePartyPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MultiPartyPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form26QToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form26QToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Form27ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form27AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem69 = New System.Windows.Forms.ToolStripSeparator
        Me.TDSChallanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TDSComputationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TDSPayableReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportDataNDSLTDSFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem70 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem72 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem73 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem71 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem74 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem75 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem76 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem77 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem78 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem79 = New System.Windows.Forms.ToolStripMenuItem
        Me.TCSCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TCSPayeeCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem80 = New System.Windows.Forms.ToolStripSeparator
        Me.VATMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CSTMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceTaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem81 = New System.Windows.Forms.ToolStripSeparator
        Me.ST3FormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem82 = New System.Windows.Forms.ToolStripSeparator
        Me.FormCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormE1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormE2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem83 = New System.Windows.Forms.ToolStripSeparator
        Me.FormIssuableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormReceivableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormsIssuedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormsReceivedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FBTCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FBTListMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem84 = New System.Windows.Forms.ToolStripSeparator
        Me.Form27EQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form27EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExciseMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuJobOut = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LinkLabel26 = New System.Windows.Forms.LinkLabel
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.ToolStrip9 = New System.Windows.Forms.ToolStrip
        Me.SimpleButton25 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton24 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton23 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton22 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton21 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton20 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton19 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton18 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.SimpleButton31 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton30 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton29 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton28 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton27 = New DevExpress.XtraEditors.SimpleButton
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.LinkLabel27 = New System.Windows.Forms.LinkLabel
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel
        Me.PictureBox34 = New System.Windows.Forms.PictureBox
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel
        Me.PictureBox33 = New System.Windows.Forms.PictureBox
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel
        Me.PictureBox35 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.SimpleButton26 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton38 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton37 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton36 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton35 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton34 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton33 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton32 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStrip10 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip12 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.ToolStrip11 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.SimpleButton43 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton46 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton45 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton44 = New DevExpress.XtraEditors.SimpleButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.LinkLabel35 = New System.Windows.Forms.LinkLabel
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.LinkLabel41 = New System.Windows.Forms.LinkLabel
        Me.PictureBox45 = New System.Windows.Forms.PictureBox
        Me.LinkLabel40 = New System.Windows.Forms.LinkLabel
        Me.PictureBox44 = New System.Windows.Forms.PictureBox
        Me.LinkLabel39 = New System.Windows.Forms.LinkLabel
        Me.PictureBox43 = New System.Windows.Forms.PictureBox
        Me.LinkLabel38 = New System.Windows.Forms.LinkLabel
        Me.PictureBox42 = New System.Windows.Forms.PictureBox
        Me.LinkLabel37 = New System.Windows.Forms.LinkLabel
        Me.PictureBox41 = New System.Windows.Forms.PictureBox
        Me.LinkLabel42 = New System.Windows.Forms.LinkLabel
        Me.PictureBox46 = New System.Windows.Forms.PictureBox
        Me.LinkLabel55 = New System.Windows.Forms.LinkLabel
        Me.PictureBox59 = New System.Windows.Forms.PictureBox
        Me.LinkLabel56 = New System.Windows.Forms.LinkLabel
        Me.PictureBox60 = New System.Windows.Forms.PictureBox
        Me.LinkLabel49 = New System.Windows.Forms.LinkLabel
        Me.PictureBox53 = New System.Windows.Forms.PictureBox
        Me.LinkLabel50 = New System.Windows.Forms.LinkLabel
        Me.PictureBox54 = New System.Windows.Forms.PictureBox
        Me.LinkLabel51 = New System.Windows.Forms.LinkLabel
        Me.PictureBox55 = New System.Windows.Forms.PictureBox
        Me.LinkLabel52 = New System.Windows.Forms.LinkLabel
        Me.PictureBox56 = New System.Windows.Forms.PictureBox
        Me.LinkLabel53 = New System.Windows.Forms.LinkLabel
        Me.PictureBox57 = New System.Windows.Forms.PictureBox
        Me.LinkLabel54 = New System.Windows.Forms.LinkLabel
        Me.PictureBox58 = New System.Windows.Forms.PictureBox
        Me.LinkLabel36 = New System.Windows.Forms.LinkLabel
        Me.PictureBox40 = New System.Windows.Forms.PictureBox
        Me.LinkLabel44 = New System.Windows.Forms.LinkLabel
        Me.PictureBox48 = New System.Windows.Forms.PictureBox
        Me.LinkLabel45 = New System.Windows.Forms.LinkLabel
        Me.PictureBox49 = New System.Windows.Forms.PictureBox
        Me.LinkLabel46 = New System.Windows.Forms.LinkLabel
        Me.PictureBox50 = New System.Windows.Forms.PictureBox
        Me.LinkLabel47 = New System.Windows.Forms.LinkLabel
        Me.PictureBox51 = New System.Windows.Forms.PictureBox
        Me.LinkLabel48 = New System.Windows.Forms.LinkLabel
        Me.PictureBox52 = New System.Windows.Forms.PictureBox
        Me.ToolStrip14 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel
        Me.NarrationListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBtnCustFeedBack = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton
        Me.AdminSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowReOrderQtyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripMenuItem87 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem88 = New System.Windows.Forms.ToolStripSeparator
        Me.TDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem89 = New System.Windows.Forms.ToolStripSeparator
        Me.InputDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubOrderBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaymentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem90 = New System.Windows.Forms.ToolStripSeparator
        Me.SubOrderPartyListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem91 = New System.Windows.Forms.ToolStripMenuItem
        Me.VATReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubOrderPartyLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem92 = New System.Windows.Forms.ToolStripSeparator
        Me.LedgerNameSortingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupNameSortingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripSeparator
        Me.NewVoucherTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem93 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem94 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.AccountTreeWithLedgersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.LedgerOpeningEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem98 = New System.Windows.Forms.ToolStripMenuItem
        Me.GeneralStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemInwardReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemOutwardReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem99 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem100 = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerOrderPendingReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubOrderOutstandingStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesRepPartyPendingOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesRepPartyOrderStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParticularOrderDespatchReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InwardReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IssueReceiveListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem101 = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesRepTurnOverReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalesRepCollectionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupplierBalPaymentListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaymentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillwiseSettlementReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthwiseSalesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerOutstandingReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PartywiseTurnOverListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiptReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillwiseSettlementReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VATSalesTaxStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VatPurchaseTaxStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem95 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem111 = New System.Windows.Forms.ToolStripMenuItem
        Me.SingleEmployeeAttendanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeePermissionEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator
        Me.SalaryStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryStructureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeDebitEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PayslipPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator
        Me.SalesRepTourInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveReserveEncashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton39 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton40 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton41 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton42 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton47 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton48 = New DevExpress.XtraEditors.SimpleButton
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LinkLabel32 = New System.Windows.Forms.LinkLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LinkLabel33 = New System.Windows.Forms.LinkLabel
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.LinkLabel34 = New System.Windows.Forms.LinkLabel
        Me.PictureBox27 = New System.Windows.Forms.PictureBox
        Me.LinkLabel43 = New System.Windows.Forms.LinkLabel
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.LinkLabel57 = New System.Windows.Forms.LinkLabel
        Me.PictureBox37 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.LastPurchasePriceListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LastSalesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox38 = New System.Windows.Forms.PictureBox
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.AllLedgerPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.DailyUsageReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemOpeningChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem
        Me.LedgerMonthlyBreakUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PendingBoxInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripSeparator
        Me.CreateInventoryVoucherTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuJobIn = New System.Windows.Forms.ToolStripMenuItem
        Me.RawMaterialInwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripSeparator
        Me.JobCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductionEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OutwardDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripSeparator
        Me.JobWorkBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillDueDaysListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripSeparator
        Me.JobWorkReceivablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem61 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem112 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem113 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem117 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem118 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.GodownItemStockTrackingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuServiceItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallAllotmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem85 = New System.Windows.Forms.ToolStripSeparator
        Me.WarrentyInfoRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupplierSubmissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReplacementReceiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerSubmissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem86 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem96 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnualMaintenanceContractToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem97 = New System.Windows.Forms.ToolStripSeparator
        Me.MaterialRentalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem102 = New System.Windows.Forms.ToolStripMenuItem
        Me.SerialSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgentCommissionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem103 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CompanyToolStripMenuItem, Me.StockItemsToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.SupplierToolStripMenuItem, Me.AccountsToolStripMenuItem, Me.AuditorDeskToolStripMenuItem, Me.EmpolyeeToolStripMenuItem, Me.MenuJobIn, Me.MenuJobOut, Me.menuServiceItem, Me.ReportsToolStripMenuItem, Me.OfficeDeskToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCompanyToolStripMenuItem, Me.OpenCompanyToolStripMenuItem, Me.ToolStripMenuItem1, Me.QuickStartToolStripMenuItem, Me.UserCreationToolStripMenuItem, Me.UserSettingsToolStripMenuItem, Me.AdminSettingsToolStripMenuItem, Me.ToolStripMenuItem113, Me.ToolStripMenuItem2, Me.BackUpToolStripMenuItem, Me.RestoreToolStripMenuItem, Me.ToolStripMenuItem103, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.CompanyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyHomeToolStripMenuItem, Me.CompanySettingsToolStripMenuItem, Me.ToolStripMenuItem27, Me.ManageFinancialYearToolStripMenuItem, Me.ToolStripMenuItem31, Me.ToolStripMenuItem64, Me.ToolStripMenuItem5, Me.ForecastCashFlowToolStripMenuItem, Me.CreateABudgetToolStripMenuItem, Me.ToolStripMenuItem61, Me.NarrationListToolStripMenuItem, Me.ToolStripMenuItem43, Me.NewVoucherTypeToolStripMenuItem, Me.CreateInventoryVoucherTypeToolStripMenuItem, Me.ToolStripMenuItem7, Me.SupportListsToolStripMenuItem})
        Me.SupportListsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MastersDataListToolStripMenuItem})
        Me.StockItemsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemMasterToolStripMenuItem, Me.KitMasterToolStripMenuItem, Me.ToolStripMenuItem30, Me.NewStockItemToolStripMenuItem, Me.ToolStripMenuItem25, Me.ChangeProductPriceToolStripMenuItem, Me.ToolStripMenuItem39, Me.ItemOpeningChangeToolStripMenuItem, Me.ToolStripMenuItem6, Me.GodownMasterToolStripMenuItem, Me.ToolStripMenuItem34, Me.StockMovementAnalysisToolStripMenuItem, Me.ToolStripMenuItem87, Me.ToolStripMenuItem42, Me.ShowReOrderQtyToolStripMenuItem, Me.PendingBoxInfoToolStripMenuItem, Me.ToolStripMenuItem112})
        Me.GodownMasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGodownToolStripMenuItem, Me.GodownStockTransferToolStripMenuItem, Me.GodownwiseStockSummeryToolStripMenuItem, Me.GodownItemStockTrackingToolStripMenuItem})
        Me.CustomerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerHomeToolStripMenuItem, Me.ToolStripMenuItem8, Me.CustomerQuotationToolStripMenuItem, Me.OrderEstimateToolStripMenuItem, Me.DeliveryChallanToolStripMenuItem, Me.SaleBillToolStripMenuItem, Me.RetailSaleBillToolStripMenuItem, Me.SalesReturnToolStripMenuItem, Me.ToolStripMenuItem9, Me.ReToolStripMenuItem, Me.ToolStripMenuItem36, Me.ToolStripMenuItem10, Me.PriceLevelsToolStripMenuItem, Me.CustomerListToolStripMenuItem})
        Me.SupplierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupplierHomeToolStripMenuItem, Me.ToolStripMenuItem11, Me.PurchaseOrderToolStripMenuItem, Me.PurchaseDCMenuItem, Me.PurchaseBillToolStripMenuItem, Me.ToolStripMenuItem26, Me.PurchaseReturnToolStripMenuItem, Me.ToolStripMenuItem12, Me.PaymentToolStripMenuItem, Me.ToolStripMenuItem13, Me.PriceLevelToolStripMenuItem, Me.SupplierListsToolStripMenuItem, Me.LastPurchasePriceListToolStripMenuItem, Me.LastSalesReportToolStripMenuItem})
        Me.AccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountsHomeToolStripMenuItem, Me.NewToolStripMenuItem2, Me.ToolStripMenuItem14, Me.ToolStripMenuItem52, Me.ToolStripMenuItem51, Me.ToolStripMenuItem50, Me.ToolStripMenuItem55, Me.ToolStripMenuItem94, Me.ToolStripMenuItem93, Me.ToolStripMenuItem53, Me.ToolStripMenuItem56, Me.ToolStripMenuItem54, Me.ToolStripMenuItem57, Me.ToolStripMenuItem58, Me.ToolStripMenuItem59, Me.NewToolStripMenuItem5, Me.ToolStripMenuItem49, Me.DayBookToolStripMenuItem, Me.LedgerToolStripMenuItem, Me.ToolStripMenuItem60, Me.ToolStripMenuItem47, Me.BalanceSheetToolStripMenuItem, Me.ProfitLossAccountToolStripMenuItem, Me.ToolStripMenuItem15, Me.CreateStatementToolStripMenuItem, Me.ToolStripMenuItem22, Me.ToolStripMenuItem62, Me.AccountListsToolStripMenuItem, Me.ToolStripMenuItem63, Me.LedgerMonthlyBreakUpToolStripMenuItem, Me.AllLedgerPrintToolStripMenuItem, Me.ToolStripMenuItem21, Me.ToolStripMenuItem92, Me.LedgerNameSortingToolStripMenuItem, Me.GroupNameSortingToolStripMenuItem, Me.ToolStripMenuItem37, Me.FindLedgerToolStripMenuItem, Me.ToolStripSeparator9, Me.AccountTreeWithLedgersToolStripMenuItem, Me.ToolStripSeparator10, Me.LedgerOpeningEntryToolStripMenuItem})
        Me.NewToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.jouToolStripMenuItem, Me.GroupMasterToolStripMenuItem})
        Me.AuditorDeskToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuditorHomeToolStripMenuItem, Me.ToolStripMenuItem20, Me.ToolStripMenuItem40, Me.ToolStripMenuItem70, Me.ToolStripMenuItem72, Me.ToolStripMenuItem73, Me.ToolStripMenuItem71, Me.ToolStripMenuItem74, Me.ToolStripMenuItem88, Me.ToolStripMenuItem78})
        Me.ToolStripMenuItem40.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem75, Me.ToolStripMenuItem79, Me.ToolStripMenuItem76, Me.ToolStripMenuItem77, Me.Form16AToolStripMenuItem, Me.Form26QToolStripMenuItem, Me.Form26QToolStripMenuItem1, Me.Form27ToolStripMenuItem, Me.Form27AToolStripMenuItem, Me.ToolStripMenuItem69, Me.TDSChallanToolStripMenuItem, Me.TDSComputationToolStripMenuItem, Me.TDSPayableReportsToolStripMenuItem, Me.ExportDataNDSLTDSFormatToolStripMenuItem})
        Me.Form16AToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinglePartyPrintToolStripMenuItem, Me.MultiPartyPrintToolStripMenuItem})
        Me.ToolStripMenuItem70.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TCSCategoryMasterToolStripMenuItem, Me.TCSPayeeCategoryMasterToolStripMenuItem, Me.ToolStripMenuItem84, Me.Form27EQToolStripMenuItem, Me.Form27EToolStripMenuItem})
        Me.ToolStripMenuItem72.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VATMasterToolStripMenuItem, Me.CSTMasterToolStripMenuItem, Me.VATReportToolStripMenuItem, Me.ToolStripMenuItem82, Me.FormCToolStripMenuItem, Me.FormDToolStripMenuItem, Me.FormE1ToolStripMenuItem, Me.FormE2ToolStripMenuItem, Me.FormFToolStripMenuItem, Me.FormHToolStripMenuItem, Me.FormIToolStripMenuItem, Me.ToolStripMenuItem83, Me.FormIssuableToolStripMenuItem, Me.FormReceivableToolStripMenuItem, Me.FormsIssuedToolStripMenuItem, Me.FormsReceivedToolStripMenuItem})
        Me.ToolStripMenuItem73.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServiceTaxToolStripMenuItem, Me.ToolStripMenuItem81, Me.ST3FormToolStripMenuItem})
        Me.ToolStripMenuItem71.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FBTCategoryMasterToolStripMenuItem, Me.FBTListMasterToolStripMenuItem})
        Me.ToolStripMenuItem74.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExciseMasterToolStripMenuItem})
        Me.ToolStripMenuItem78.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TDSToolStripMenuItem, Me.CToolStripMenuItem, Me.ToolStripMenuItem80, Me.AToolStripMenuItem})
        Me.EmpolyeeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EToolStripMenuItem, Me.ToolStripMenuItem23, Me.AttendanceTimeSheetToolStripMenuItem, Me.SingleEmployeeAttendanceToolStripMenuItem, Me.AttendanceSummaryToolStripMenuItem, Me.EmployeePermissionEntryToolStripMenuItem, Me.ToolStripMenuItem44, Me.LeaveReserveEncashToolStripMenuItem, Me.LeaveOpeningToolStripMenuItem, Me.ToolStripMenuItem18, Me.SalaryStructureToolStripMenuItem, Me.SalaryStatementToolStripMenuItem, Me.EmployeeDebitEntryToolStripMenuItem, Me.PayslipPrintToolStripMenuItem, Me.ToolStripMenuItem19, Me.SalesRepTourInfoToolStripMenuItem})
        Me.MenuJobIn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RawMaterialInwardToolStripMenuItem, Me.ToolStripMenuItem45, Me.JobCardToolStripMenuItem, Me.ProductionEntryToolStripMenuItem, Me.ToolStripMenuItem101, Me.OutwardDCToolStripMenuItem, Me.ToolStripMenuItem46, Me.JobWorkBillToolStripMenuItem, Me.BillDueDaysListToolStripMenuItem, Me.ReceiptToolStripMenuItem, Me.ToolStripMenuItem48, Me.JobWorkReceivablesToolStripMenuItem})
        Me.MenuJobOut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubOrderToolStripMenuItem, Me.ItemReturnToolStripMenuItem, Me.ToolStripMenuItem89, Me.InputDCToolStripMenuItem, Me.SubOrderBillToolStripMenuItem, Me.PaymentToolStripMenuItem1, Me.ToolStripMenuItem90, Me.SubOrderPartyListToolStripMenuItem, Me.ToolStripMenuItem91, Me.SubOrderPartyLedgerToolStripMenuItem, Me.IssueReceiveListToolStripMenuItem})
        Me.menuServiceItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CallRegisterToolStripMenuItem, Me.CallAllotmentToolStripMenuItem, Me.CallReportToolStripMenuItem, Me.ToolStripMenuItem85, Me.WarrentyInfoRecordToolStripMenuItem, Me.SupplierSubmissionToolStripMenuItem, Me.ReplacementReceiveToolStripMenuItem, Me.CustomerSubmissionToolStripMenuItem, Me.ToolStripMenuItem41, Me.ToolStripMenuItem86, Me.ToolStripMenuItem96, Me.AnnualMaintenanceContractToolStripMenuItem, Me.ToolStripMenuItem102, Me.ToolStripMenuItem97, Me.MaterialRentalToolStripMenuItem, Me.SerialSearchToolStripMenuItem})
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PurchaseReportsToolStripMenuItem, Me.ToolStripMenuItem28, Me.SalesReportsToolStripMenuItem, Me.MaterialMovementChartToolStripMenuItem, Me.ToolStripMenuItem29, Me.DatewiseMaterialUsageReportToolStripMenuItem, Me.DailyUsageReportToolStripMenuItem, Me.ToolStripMenuItem65, Me.CurrentStockToolStripMenuItem, Me.ToolStripMenuItem99, Me.ToolStripSeparator11, Me.ToolStripMenuItem100, Me.ToolStripMenuItem66, Me.ToolStripMenuItem111, Me.ToolStripMenuItem67, Me.ToolStripMenuItem95, Me.ToolStripMenuItem68, Me.DatewiseProfitReportToolStripMenuItem})
        Me.PurchaseReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatewisePurchaseToolStripMenuItem, Me.CreditPurchaseToolStripMenuItem, Me.PurchaseReturnToolStripMenuItem1, Me.DCReportsToolStripMenuItem, Me.PurchaseLedgerToolStripMenuItem, Me.SupplierBalPaymentListToolStripMenuItem, Me.PaymentReportToolStripMenuItem, Me.BillwiseSettlementReportToolStripMenuItem1})
        Me.SalesReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatewiseSalesToolStripMenuItem, Me.CreditSalesToolStripMenuItem, Me.OrderwiseSalesToolStripMenuItem, Me.SalesReturnToolStripMenuItem1, Me.ToolStripMenuItem35, Me.SalesLedgerToolStripMenuItem, Me.MonthwiseSalesReportToolStripMenuItem, Me.CustomerOutstandingReportToolStripMenuItem, Me.PartywiseTurnOverListToolStripMenuItem, Me.ReceiptReportToolStripMenuItem, Me.BillwiseSettlementReportToolStripMenuItem, Me.SalesRepTurnOverReportToolStripMenuItem, Me.SalesRepCollectionReportToolStripMenuItem, Me.AgentCommissionReportToolStripMenuItem, Me.SoldAgeingReportToolStripMenuItem})
        Me.ToolStripMenuItem99.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralStockToolStripMenuItem, Me.ItemInwardReportToolStripMenuItem, Me.ItemOutwardReportToolStripMenuItem})
        Me.ToolStripMenuItem100.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerOrderPendingReportsToolStripMenuItem, Me.SubOrderOutstandingStockToolStripMenuItem, Me.SalesRepPartyPendingOrdersToolStripMenuItem, Me.SalesRepPartyOrderStatusToolStripMenuItem, Me.ParticularOrderDespatchReportToolStripMenuItem, Me.InwardReportToolStripMenuItem})
        Me.ToolStripMenuItem111.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesmanIncentiveReportToolStripMenuItem, Me.PrePostSalaryReportToolStripMenuItem, Me.EmpTypeToolStripMenuItem})
        Me.ToolStripMenuItem95.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VATSalesTaxStatementToolStripMenuItem, Me.VatPurchaseTaxStatementToolStripMenuItem})
        Me.OfficeDeskToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem117, Me.ToolStripMenuItem118, Me.ToolStripSeparator17, Me.ToolStripMenuItem98, Me.ToolStripMenuItem24})
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpVideoIndexToolStripMenuItem, Me.AccountsQuickTutorialToolStripMenuItem, Me.EasyaccountQuickViewToolStripMenuItem, Me.ToolStripMenuItem32, Me.CustomerFeedbackToolStripMenuItem, Me.SendErrorReportToolStripMenuItem, Me.TechnicalSupportToolStripMenuItem, Me.OnlineHelpToolStripMenuItem, Me.ToolStripMenuItem38, Me.ToolStripMenuItem33, Me.AboutEasyaccountToolStripMenuItem})
        Me.ToolStrip1.Size = New System.Drawing.Size(1240, 25)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripSeparator3, Me.ToolStripButton17, Me.ToolStripButton18, Me.ToolStripSeparator4, Me.ToolStripButton19, Me.ToolStripButton20, Me.ToolStripButton21, Me.ToolStripButton22, Me.ToolStripButton23, Me.ToolStripButton24, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.TSBtnCustFeedBack, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.ToolStripButton15, Me.ToolStripSeparator14})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel10, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit1), Me.ToolStripLabel11, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit2), Me.ToolStripSeparator15, Me.ToolStripButton30, Me.ToolStripButton16, Me.ToolStripLabel1, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit3)})
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3})
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4})
        Me.ToolStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel5})
        Me.ToolStrip10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel6})
        Me.ToolStrip12.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel7})
        Me.ToolStrip11.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2})
        Me.ToolStrip14.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel9})
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1})
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "Ready"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewCompanyToolStripMenuItem.Name = "NewCompanyToolStripMenuItem"
        Me.NewCompanyToolStripMenuItem.Text = "New Company"
        Me.OpenCompanyToolStripMenuItem.Name = "OpenCompanyToolStripMenuItem"
        Me.OpenCompanyToolStripMenuItem.Text = "Open Company"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.QuickStartToolStripMenuItem.Name = "QuickStartToolStripMenuItem"
        Me.QuickStartToolStripMenuItem.Text = "Quick Start"
        Me.UserCreationToolStripMenuItem.Name = "UserCreationToolStripMenuItem"
        Me.UserCreationToolStripMenuItem.Text = "User Creation"
        Me.UserSettingsToolStripMenuItem.Name = "UserSettingsToolStripMenuItem"
        Me.UserSettingsToolStripMenuItem.Text = "User Settings"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.BackUpToolStripMenuItem.Name = "BackUpToolStripMenuItem"
        Me.BackUpToolStripMenuItem.Text = "Back Up"
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Text = "Restore"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Unit Master"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.CompanyToolStripMenuItem.Name = "CompanyToolStripMenuItem"
        Me.CompanyToolStripMenuItem.Text = "Company"
        Me.CompanyHomeToolStripMenuItem.Name = "CompanyHomeToolStripMenuItem"
        Me.CompanyHomeToolStripMenuItem.Text = "Company Home"
        Me.CompanySettingsToolStripMenuItem.Name = "CompanySettingsToolStripMenuItem"
        Me.CompanySettingsToolStripMenuItem.Text = "Company Settings"
        Me.ManageFinancialYearToolStripMenuItem.Name = "ManageFinancialYearToolStripMenuItem"
        Me.ManageFinancialYearToolStripMenuItem.Text = "Manage Financial Year"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ForecastCashFlowToolStripMenuItem.Name = "ForecastCashFlowToolStripMenuItem"
        Me.ForecastCashFlowToolStripMenuItem.Text = "Forecast Cash Flow"
        Me.CreateABudgetToolStripMenuItem.Name = "CreateABudgetToolStripMenuItem"
        Me.CreateABudgetToolStripMenuItem.Text = "Create A Budget"
        Me.StockItemsToolStripMenuItem.Name = "StockItemsToolStripMenuItem"
        Me.StockItemsToolStripMenuItem.Text = "Stock Items"
        Me.ChangeProductPriceToolStripMenuItem.Name = "ChangeProductPriceToolStripMenuItem"
        Me.ChangeProductPriceToolStripMenuItem.Text = "Change Product Price"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.GodownMasterToolStripMenuItem.Name = "GodownMasterToolStripMenuItem"
        Me.GodownMasterToolStripMenuItem.Text = "Godown Master"
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.SupportListsToolStripMenuItem.Name = "SupportListsToolStripMenuItem"
        Me.SupportListsToolStripMenuItem.Text = "Support Lists"
        Me.MastersDataListToolStripMenuItem.Name = "MastersDataListToolStripMenuItem"
        Me.MastersDataListToolStripMenuItem.Text = "Masters Data List"
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Text = "Customer"
        Me.CustomerHomeToolStripMenuItem.Name = "CustomerHomeToolStripMenuItem"
        Me.CustomerHomeToolStripMenuItem.Text = "Customer Home"
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.CustomerQuotationToolStripMenuItem.Name = "CustomerQuotationToolStripMenuItem"
        Me.CustomerQuotationToolStripMenuItem.Text = "Customer Quotation"
        Me.OrderEstimateToolStripMenuItem.Name = "OrderEstimateToolStripMenuItem"
        Me.OrderEstimateToolStripMenuItem.Text = "Order Estimate"
        Me.DeliveryChallanToolStripMenuItem.Name = "DeliveryChallanToolStripMenuItem"
        Me.DeliveryChallanToolStripMenuItem.Text = "Delivery Challan"
        Me.SaleBillToolStripMenuItem.Name = "SaleBillToolStripMenuItem"
        Me.SaleBillToolStripMenuItem.Text = "Sale Bill"
        Me.RetailSaleBillToolStripMenuItem.Name = "RetailSaleBillToolStripMenuItem"
        Me.RetailSaleBillToolStripMenuItem.Text = "Retail Sale Bill"
        Me.SalesReturnToolStripMenuItem.Name = "SalesReturnToolStripMenuItem"
        Me.SalesReturnToolStripMenuItem.Text = "Sales Return"
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ReToolStripMenuItem.Name = "ReToolStripMenuItem"
        Me.ReToolStripMenuItem.Text = "Receipt"
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.PriceLevelsToolStripMenuItem.Name = "PriceLevelsToolStripMenuItem"
        Me.PriceLevelsToolStripMenuItem.Text = "Price Levels"
        Me.CustomerListToolStripMenuItem.Name = "CustomerListToolStripMenuItem"
        Me.CustomerListToolStripMenuItem.Text = "Customer List"
        Me.SupplierToolStripMenuItem.Name = "SupplierToolStripMenuItem"
        Me.SupplierToolStripMenuItem.Text = "Supplier"
        Me.SupplierHomeToolStripMenuItem.Name = "SupplierHomeToolStripMenuItem"
        Me.SupplierHomeToolStripMenuItem.Text = "Supplier Home"
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.PurchaseOrderToolStripMenuItem.Name = "PurchaseOrderToolStripMenuItem"
        Me.PurchaseOrderToolStripMenuItem.Text = "Purchase Order"
        Me.PurchaseDCMenuItem.Name = "PurchaseDCMenuItem"
        Me.PurchaseDCMenuItem.Text = "Purchase DC"
        Me.PurchaseBillToolStripMenuItem.Name = "PurchaseBillToolStripMenuItem"
        Me.PurchaseBillToolStripMenuItem.Text = "Purchase Bill"
        Me.PurchaseReturnToolStripMenuItem.Name = "PurchaseReturnToolStripMenuItem"
        Me.PurchaseReturnToolStripMenuItem.Text = "Purchase Return"
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.PaymentToolStripMenuItem.Name = "PaymentToolStripMenuItem"
        Me.PaymentToolStripMenuItem.Text = "Payment"
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.PriceLevelToolStripMenuItem.Name = "PriceLevelToolStripMenuItem"
        Me.PriceLevelToolStripMenuItem.Text = "Price Level"
        Me.SupplierListsToolStripMenuItem.Name = "SupplierListsToolStripMenuItem"
        Me.SupplierListsToolStripMenuItem.Text = "Supplier Lists"
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Text = "Accounts"
        Me.AccountsHomeToolStripMenuItem.Name = "AccountsHomeToolStripMenuItem"
        Me.AccountsHomeToolStripMenuItem.Text = "Accounts Home"
        Me.NewToolStripMenuItem2.Name = "NewToolStripMenuItem2"
        Me.NewToolStripMenuItem2.Text = "New"
        Me.jouToolStripMenuItem.Name = "jouToolStripMenuItem"
        Me.jouToolStripMenuItem.Text = "Ledger"
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.DayBookToolStripMenuItem.Name = "DayBookToolStripMenuItem"
        Me.DayBookToolStripMenuItem.Text = "Day Book"
        Me.LedgerToolStripMenuItem.Name = "LedgerToolStripMenuItem"
        Me.LedgerToolStripMenuItem.Text = "Ledger"
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Text = "Balance Sheet"
        Me.ProfitLossAccountToolStripMenuItem.Name = "ProfitLossAccountToolStripMenuItem"
        Me.ProfitLossAccountToolStripMenuItem.Text = "Profit Loss Account"
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.CreateStatementToolStripMenuItem.Name = "CreateStatementToolStripMenuItem"
        Me.CreateStatementToolStripMenuItem.Text = "Create Statement"
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Text = "Bank Statement"
        Me.AuditorDeskToolStripMenuItem.Name = "AuditorDeskToolStripMenuItem"
        Me.AuditorDeskToolStripMenuItem.Text = "Auditor Desk"
        Me.AuditorHomeToolStripMenuItem.Name = "AuditorHomeToolStripMenuItem"
        Me.AuditorHomeToolStripMenuItem.Text = "Auditor Home"
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.OfficeDeskToolStripMenuItem.Name = "OfficeDeskToolStripMenuItem"
        Me.OfficeDeskToolStripMenuItem.Text = "Office Desk"
        Me.EmpolyeeToolStripMenuItem.Name = "EmpolyeeToolStripMenuItem"
        Me.EmpolyeeToolStripMenuItem.Text = "Employee"
        Me.EToolStripMenuItem.Name = "EToolStripMenuItem"
        Me.EToolStripMenuItem.Text = "Employee Home"
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.AttendanceTimeSheetToolStripMenuItem.Name = "AttendanceTimeSheetToolStripMenuItem"
        Me.AttendanceTimeSheetToolStripMenuItem.Text = "Attendance Time Sheet"
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Text = "Reports"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Open Company"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Unit Master"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Item Master"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "New"
        Me.NewStockItemToolStripMenuItem.Name = "NewStockItemToolStripMenuItem"
        Me.NewStockItemToolStripMenuItem.Text = "New Stock Item"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Cash Purchase Bill"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Delivery Challan"
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Text = "General Settings"
        Me.ItemMasterToolStripMenuItem.Name = "ItemMasterToolStripMenuItem"
        Me.ItemMasterToolStripMenuItem.Text = "Item Master"
        Me.KitMasterToolStripMenuItem.Name = "KitMasterToolStripMenuItem"
        Me.KitMasterToolStripMenuItem.Text = "Kit Master"
        Me.NewToolStripMenuItem5.Name = "NewToolStripMenuItem5"
        Me.NewToolStripMenuItem5.Text = "Adjustment"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "User Name :"
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Text = "Delete Company"
        Me.HelpVideoIndexToolStripMenuItem.Name = "HelpVideoIndexToolStripMenuItem"
        Me.HelpVideoIndexToolStripMenuItem.Text = "Help Video Index"
        Me.AccountsQuickTutorialToolStripMenuItem.Name = "AccountsQuickTutorialToolStripMenuItem"
        Me.AccountsQuickTutorialToolStripMenuItem.Text = "Accounts Quick Tutorial"
        Me.EasyaccountQuickViewToolStripMenuItem.Name = "EasyaccountQuickViewToolStripMenuItem"
        Me.EasyaccountQuickViewToolStripMenuItem.Text = "Easyaccount Quick View"
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.CustomerFeedbackToolStripMenuItem.Name = "CustomerFeedbackToolStripMenuItem"
        Me.CustomerFeedbackToolStripMenuItem.Text = "Customer Feedback"
        Me.SendErrorReportToolStripMenuItem.Name = "SendErrorReportToolStripMenuItem"
        Me.SendErrorReportToolStripMenuItem.Text = "Send Error Report"
        Me.TechnicalSupportToolStripMenuItem.Name = "TechnicalSupportToolStripMenuItem"
        Me.TechnicalSupportToolStripMenuItem.Text = "Technical Support"
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Text = "Online Help"
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.AboutEasyaccountToolStripMenuItem.Name = "AboutEasyaccountToolStripMenuItem"
        Me.AboutEasyaccountToolStripMenuItem.Text = "About Easyaccount"
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.StockMovementAnalysisToolStripMenuItem.Name = "StockMovementAnalysisToolStripMenuItem"
        Me.StockMovementAnalysisToolStripMenuItem.Text = "Stock Movement Analysis"
        Me.NewGodownToolStripMenuItem.Name = "NewGodownToolStripMenuItem"
        Me.NewGodownToolStripMenuItem.Text = "New Godown"
        Me.GodownStockTransferToolStripMenuItem.Name = "GodownStockTransferToolStripMenuItem"
        Me.GodownStockTransferToolStripMenuItem.Text = "Godown Stock Transfer"
        Me.GodownwiseStockSummeryToolStripMenuItem.Name = "GodownwiseStockSummeryToolStripMenuItem"
        Me.GodownwiseStockSummeryToolStripMenuItem.Text = "Godownwise Stock Summery"
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Text = "Customer Statement"
        Me.ToolStripMenuItem44.Name = "ToolStripMenuItem44"
        Me.ToolStripMenuItem44.Text = "Leave Approval"
        Me.ToolStripMenuItem52.Name = "ToolStripMenuItem52"
        Me.ToolStripMenuItem52.Text = "Journal"
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Text = "Contra"
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Text = "Receipt"
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Text = "Trial Balance"
        Me.GroupMasterToolStripMenuItem.Name = "GroupMasterToolStripMenuItem"
        Me.GroupMasterToolStripMenuItem.Text = "Group Master"
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Text = "Sales"
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Text = "Credit Note"
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Text = "Purchase"
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Text = "Debit Note"
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Text = "Credit Note (Sales Return)"
        Me.ToolStripMenuItem59.Name = "ToolStripMenuItem59"
        Me.ToolStripMenuItem59.Text = "Debit Note (Purchase Return)"
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Text = "Payment"
        Me.ToolStripMenuItem60.Name = "ToolStripMenuItem60"
        Me.ToolStripMenuItem60.Text = "Cash Book"
        Me.ToolStripMenuItem62.Name = "ToolStripMenuItem62"
        Me.AccountListsToolStripMenuItem.Name = "AccountListsToolStripMenuItem"
        Me.AccountListsToolStripMenuItem.Text = "Account Lists"
        Me.ToolStripMenuItem63.Name = "ToolStripMenuItem63"
        Me.ToolStripMenuItem63.Text = "Account Groups List"
        Me.ToolStripMenuItem64.Name = "ToolStripMenuItem64"
        Me.ToolStripMenuItem64.Text = "Change Date"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "Supplier"
        Me.PurchaseReportsToolStripMenuItem.Name = "PurchaseReportsToolStripMenuItem"
        Me.PurchaseReportsToolStripMenuItem.Text = "Purchase Reports"
        Me.DatewisePurchaseToolStripMenuItem.Name = "DatewisePurchaseToolStripMenuItem"
        Me.DatewisePurchaseToolStripMenuItem.Text = "Datewise Purchase"
        Me.CreditPurchaseToolStripMenuItem.Name = "CreditPurchaseToolStripMenuItem"
        Me.CreditPurchaseToolStripMenuItem.Text = "Credit Purchase"
        Me.PurchaseReturnToolStripMenuItem1.Name = "PurchaseReturnToolStripMenuItem1"
        Me.PurchaseReturnToolStripMenuItem1.Text = "Purchase Return Report"
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.SalesReportsToolStripMenuItem.Name = "SalesReportsToolStripMenuItem"
        Me.SalesReportsToolStripMenuItem.Text = "Sales Reports"
        Me.DatewiseSalesToolStripMenuItem.Name = "DatewiseSalesToolStripMenuItem"
        Me.DatewiseSalesToolStripMenuItem.Text = "Datewise Sales"
        Me.CreditSalesToolStripMenuItem.Name = "CreditSalesToolStripMenuItem"
        Me.CreditSalesToolStripMenuItem.Text = "Credit Sales"
        Me.OrderwiseSalesToolStripMenuItem.Name = "OrderwiseSalesToolStripMenuItem"
        Me.OrderwiseSalesToolStripMenuItem.Text = "Orderwise Sales"
        Me.MaterialMovementChartToolStripMenuItem.Name = "MaterialMovementChartToolStripMenuItem"
        Me.MaterialMovementChartToolStripMenuItem.Text = "Material Movement Chart"
        Me.SalesReturnToolStripMenuItem1.Name = "SalesReturnToolStripMenuItem1"
        Me.SalesReturnToolStripMenuItem1.Text = "Sales Return"
        Me.SoldAgeingReportToolStripMenuItem.Name = "SoldAgeingReportToolStripMenuItem"
        Me.SoldAgeingReportToolStripMenuItem.Text = "Sold Ageing Report"
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.DatewiseMaterialUsageReportToolStripMenuItem.Name = "DatewiseMaterialUsageReportToolStripMenuItem"
        Me.DatewiseMaterialUsageReportToolStripMenuItem.Text = "Datewise Material Usage Report"
        Me.ToolStripMenuItem65.Name = "ToolStripMenuItem65"
        Me.CurrentStockToolStripMenuItem.Name = "CurrentStockToolStripMenuItem"
        Me.CurrentStockToolStripMenuItem.Text = "Current Stock"
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.DCReportsToolStripMenuItem.Name = "DCReportsToolStripMenuItem"
        Me.DCReportsToolStripMenuItem.Text = "DC Reports"
        Me.ToolStripMenuItem67.Name = "ToolStripMenuItem67"
        Me.SalesmanIncentiveReportToolStripMenuItem.Name = "SalesmanIncentiveReportToolStripMenuItem"
        Me.SalesmanIncentiveReportToolStripMenuItem.Text = "Salesman Incentive Report"
        Me.PrePostSalaryReportToolStripMenuItem.Name = "PrePostSalaryReportToolStripMenuItem"
        Me.PrePostSalaryReportToolStripMenuItem.Text = "Pre Post Salary Report"
        Me.EmpTypeToolStripMenuItem.Name = "EmpTypeToolStripMenuItem"
        Me.EmpTypeToolStripMenuItem.Text = "Emp Type"
        Me.ToolStripMenuItem68.Name = "ToolStripMenuItem68"
        Me.DatewiseProfitReportToolStripMenuItem.Name = "DatewiseProfitReportToolStripMenuItem"
        Me.DatewiseProfitReportToolStripMenuItem.Text = "Datewise Profit Report"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "Customer"
        Me.Form16AToolStripMenuItem.Name = "Form16AToolStripMenuItem"
        Me.Form16AToolStripMenuItem.Text = "Form16 A"
        Me.SinglePartyPrintToolStripMenuItem.Name = "SinglePartyPrintToolStripMenuItem"
        Me.SinglePartyPrintToolStripMenuItem.Text = "Single Party Print"
        Me.MultiPartyPrintToolStripMenuItem.Name = "MultiPartyPrintToolStripMenuItem"
        Me.MultiPartyPrintToolStripMenuItem.Text = "Multi Party Print"
        Me.Form26QToolStripMenuItem.Name = "Form26QToolStripMenuItem"
        Me.Form26QToolStripMenuItem.Text = "Form26 Q"
        Me.Form26QToolStripMenuItem1.Name = "Form26QToolStripMenuItem1"
        Me.Form26QToolStripMenuItem1.Text = "Form 26Q Annual"
        Me.Form27ToolStripMenuItem.Name = "Form27ToolStripMenuItem"
        Me.Form27ToolStripMenuItem.Text = "Form27"
        Me.Form27AToolStripMenuItem.Name = "Form27AToolStripMenuItem"
        Me.Form27AToolStripMenuItem.Text = "Form27 A"
        Me.ToolStripMenuItem69.Name = "ToolStripMenuItem69"
        Me.TDSChallanToolStripMenuItem.Name = "TDSChallanToolStripMenuItem"
        Me.TDSChallanToolStripMenuItem.Text = "TDS Challan"
        Me.TDSComputationToolStripMenuItem.Name = "TDSComputationToolStripMenuItem"
        Me.TDSComputationToolStripMenuItem.Text = "TDS Computation"
        Me.TDSPayableReportsToolStripMenuItem.Name = "TDSPayableReportsToolStripMenuItem"
        Me.TDSPayableReportsToolStripMenuItem.Text = "TDS Payable Reports"
        Me.ExportDataNDSLTDSFormatToolStripMenuItem.Name = "ExportDataNDSLTDSFormatToolStripMenuItem"
        Me.ExportDataNDSLTDSFormatToolStripMenuItem.Text = "Export Data NDSLTDS Format"
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Text = "TDS"
        Me.ToolStripMenuItem70.Name = "ToolStripMenuItem70"
        Me.ToolStripMenuItem70.Text = "TCS"
        Me.ToolStripMenuItem72.Name = "ToolStripMenuItem72"
        Me.ToolStripMenuItem72.Text = "VAT / CST"
        Me.ToolStripMenuItem73.Name = "ToolStripMenuItem73"
        Me.ToolStripMenuItem73.Text = "Service Tax"
        Me.ToolStripMenuItem71.Name = "ToolStripMenuItem71"
        Me.ToolStripMenuItem71.Text = "FBT"
        Me.ToolStripMenuItem74.Name = "ToolStripMenuItem74"
        Me.ToolStripMenuItem74.Text = "Excise"
        Me.ToolStripMenuItem75.Name = "ToolStripMenuItem75"
        Me.ToolStripMenuItem75.Text = "TDS Category Master"
        Me.ToolStripMenuItem76.Name = "ToolStripMenuItem76"
        Me.ToolStripMenuItem76.Text = "TDS on Salary"
        Me.ToolStripMenuItem77.Name = "ToolStripMenuItem77"
        Me.ToolStripMenuItem78.Name = "ToolStripMenuItem78"
        Me.ToolStripMenuItem78.Text = "Tax Calculators"
        Me.ToolStripMenuItem79.Name = "ToolStripMenuItem79"
        Me.ToolStripMenuItem79.Text = "TDS / TCS Master"
        Me.TCSCategoryMasterToolStripMenuItem.Name = "TCSCategoryMasterToolStripMenuItem"
        Me.TCSCategoryMasterToolStripMenuItem.Text = "TCS Category Master"
        Me.TCSPayeeCategoryMasterToolStripMenuItem.Name = "TCSPayeeCategoryMasterToolStripMenuItem"
        Me.TCSPayeeCategoryMasterToolStripMenuItem.Text = "TCS Payee Category Master"
        Me.ToolStripMenuItem80.Name = "ToolStripMenuItem80"
        Me.VATMasterToolStripMenuItem.Name = "VATMasterToolStripMenuItem"
        Me.VATMasterToolStripMenuItem.Text = "VAT Master"
        Me.CSTMasterToolStripMenuItem.Name = "CSTMasterToolStripMenuItem"
        Me.CSTMasterToolStripMenuItem.Text = "CST Master"
        Me.ServiceTaxToolStripMenuItem.Name = "ServiceTaxToolStripMenuItem"
        Me.ServiceTaxToolStripMenuItem.Text = "Service Tax"
        Me.ToolStripMenuItem81.Name = "ToolStripMenuItem81"
        Me.ST3FormToolStripMenuItem.Name = "ST3FormToolStripMenuItem"
        Me.ST3FormToolStripMenuItem.Text = "ST3 Form"
        Me.ToolStripMenuItem82.Name = "ToolStripMenuItem82"
        Me.FormCToolStripMenuItem.Name = "FormCToolStripMenuItem"
        Me.FormCToolStripMenuItem.Text = "Form C"
        Me.FormDToolStripMenuItem.Name = "FormDToolStripMenuItem"
        Me.FormDToolStripMenuItem.Text = "Form D"
        Me.FormE1ToolStripMenuItem.Name = "FormE1ToolStripMenuItem"
        Me.FormE1ToolStripMenuItem.Text = "Form E1"
        Me.FormE2ToolStripMenuItem.Name = "FormE2ToolStripMenuItem"
        Me.FormE2ToolStripMenuItem.Text = "Form E2"
        Me.FormFToolStripMenuItem.Name = "FormFToolStripMenuItem"
        Me.FormFToolStripMenuItem.Text = "Form F"
        Me.FormHToolStripMenuItem.Name = "FormHToolStripMenuItem"
        Me.FormHToolStripMenuItem.Text = "Form H"
        Me.FormIToolStripMenuItem.Name = "FormIToolStripMenuItem"
        Me.FormIToolStripMenuItem.Text = "Form I"
        Me.ToolStripMenuItem83.Name = "ToolStripMenuItem83"
        Me.FormIssuableToolStripMenuItem.Name = "FormIssuableToolStripMenuItem"
        Me.FormIssuableToolStripMenuItem.Text = "Form Issuable"
        Me.FormReceivableToolStripMenuItem.Name = "FormReceivableToolStripMenuItem"
        Me.FormReceivableToolStripMenuItem.Text = "Form Receivable"
        Me.FormsIssuedToolStripMenuItem.Name = "FormsIssuedToolStripMenuItem"
        Me.FormsIssuedToolStripMenuItem.Text = "Forms Issued"
        Me.FormsReceivedToolStripMenuItem.Name = "FormsReceivedToolStripMenuItem"
        Me.FormsReceivedToolStripMenuItem.Text = "Forms Received"
        Me.FBTCategoryMasterToolStripMenuItem.Name = "FBTCategoryMasterToolStripMenuItem"
        Me.FBTCategoryMasterToolStripMenuItem.Text = "FBT Category Master"
        Me.FBTListMasterToolStripMenuItem.Name = "FBTListMasterToolStripMenuItem"
        Me.FBTListMasterToolStripMenuItem.Text = "FBT List Master"
        Me.ToolStripMenuItem84.Name = "ToolStripMenuItem84"
        Me.Form27EQToolStripMenuItem.Name = "Form27EQToolStripMenuItem"
        Me.Form27EQToolStripMenuItem.Text = "Form27 EQ"
        Me.Form27EToolStripMenuItem.Name = "Form27EToolStripMenuItem"
        Me.Form27EToolStripMenuItem.Text = "Form27 E"
        Me.ExciseMasterToolStripMenuItem.Name = "ExciseMasterToolStripMenuItem"
        Me.ExciseMasterToolStripMenuItem.Text = "Excise Master"
        Me.MenuJobOut.Name = "MenuJobOut"
        Me.MenuJobOut.Text = "Sub Order"
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "Accounts"
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Text = "Banking"
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Text = "Payroll"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "Company"
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Text = "Auditor Desk"
        Me.NarrationListToolStripMenuItem.Name = "NarrationListToolStripMenuItem"
        Me.NarrationListToolStripMenuItem.Text = "Narration List"
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Purchase DC"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Text = "Sale Bill"
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Text = "Retail Sale Bill"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Text = "Journal"
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Text = "Contra"
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Text = "Sales"
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Text = "Payment"
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Text = "Receipt"
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.TSBtnCustFeedBack.Name = "TSBtnCustFeedBack"
        Me.TSBtnCustFeedBack.Text = "Customer Feedback"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Text = "Purchase"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.AdminSettingsToolStripMenuItem.Name = "AdminSettingsToolStripMenuItem"
        Me.AdminSettingsToolStripMenuItem.Text = "Admin Settings"
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Text = "Kit Yield"
        Me.ShowReOrderQtyToolStripMenuItem.Name = "ShowReOrderQtyToolStripMenuItem"
        Me.ShowReOrderQtyToolStripMenuItem.Text = "Show Re Order Qty"
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Text = "From"
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Text = "To"
        Me.ToolStripMenuItem87.Name = "ToolStripMenuItem87"
        Me.ToolStripMenuItem87.Text = "Stock Ledger"
        Me.ToolStripMenuItem88.Name = "ToolStripMenuItem88"
        Me.TDSToolStripMenuItem.Name = "TDSToolStripMenuItem"
        Me.TDSToolStripMenuItem.Text = "Calculate TDS"
        Me.CToolStripMenuItem.Name = "CToolStripMenuItem"
        Me.CToolStripMenuItem.Text = "Calculate FBT"
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Text = "Calculate Capital Gains"
        Me.SubOrderToolStripMenuItem.Name = "SubOrderToolStripMenuItem"
        Me.SubOrderToolStripMenuItem.Text = "Sub Order"
        Me.ItemReturnToolStripMenuItem.Name = "ItemReturnToolStripMenuItem"
        Me.ItemReturnToolStripMenuItem.Text = "Item Return"
        Me.ToolStripMenuItem89.Name = "ToolStripMenuItem89"
        Me.InputDCToolStripMenuItem.Name = "InputDCToolStripMenuItem"
        Me.InputDCToolStripMenuItem.Text = "Input DC"
        Me.SubOrderBillToolStripMenuItem.Name = "SubOrderBillToolStripMenuItem"
        Me.SubOrderBillToolStripMenuItem.Text = "Sub Order Bill"
        Me.PaymentToolStripMenuItem1.Name = "PaymentToolStripMenuItem1"
        Me.PaymentToolStripMenuItem1.Text = "Sub Order Payment"
        Me.ToolStripMenuItem90.Name = "ToolStripMenuItem90"
        Me.SubOrderPartyListToolStripMenuItem.Name = "SubOrderPartyListToolStripMenuItem"
        Me.SubOrderPartyListToolStripMenuItem.Text = "Sub Order Party List"
        Me.ToolStripMenuItem91.Name = "ToolStripMenuItem91"
        Me.ToolStripMenuItem91.Text = "Sub Bill Due List"
        Me.VATReportToolStripMenuItem.Name = "VATReportToolStripMenuItem"
        Me.VATReportToolStripMenuItem.Text = "VAT Report"
        Me.PurchaseLedgerToolStripMenuItem.Name = "PurchaseLedgerToolStripMenuItem"
        Me.PurchaseLedgerToolStripMenuItem.Text = "Purchase Ledger"
        Me.SalesLedgerToolStripMenuItem.Name = "SalesLedgerToolStripMenuItem"
        Me.SalesLedgerToolStripMenuItem.Text = "Sales Ledger"
        Me.SubOrderPartyLedgerToolStripMenuItem.Name = "SubOrderPartyLedgerToolStripMenuItem"
        Me.SubOrderPartyLedgerToolStripMenuItem.Text = "Sub Order Party Ledger"
        Me.ToolStripMenuItem92.Name = "ToolStripMenuItem92"
        Me.LedgerNameSortingToolStripMenuItem.Name = "LedgerNameSortingToolStripMenuItem"
        Me.LedgerNameSortingToolStripMenuItem.Text = "Ledger Name Sorting"
        Me.GroupNameSortingToolStripMenuItem.Name = "GroupNameSortingToolStripMenuItem"
        Me.GroupNameSortingToolStripMenuItem.Text = "Group Name Sorting"
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.NewVoucherTypeToolStripMenuItem.Name = "NewVoucherTypeToolStripMenuItem"
        Me.NewVoucherTypeToolStripMenuItem.Text = "New Voucher Type"
        Me.FindLedgerToolStripMenuItem.Name = "FindLedgerToolStripMenuItem"
        Me.FindLedgerToolStripMenuItem.Text = "Find Ledger"
        Me.ToolStripMenuItem93.Name = "ToolStripMenuItem93"
        Me.ToolStripMenuItem93.Text = "Cash Payment"
        Me.ToolStripMenuItem94.Name = "ToolStripMenuItem94"
        Me.ToolStripMenuItem94.Text = "Cash Receipt"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.AccountTreeWithLedgersToolStripMenuItem.Name = "AccountTreeWithLedgersToolStripMenuItem"
        Me.AccountTreeWithLedgersToolStripMenuItem.Text = "Account Tree With Ledgers"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.LedgerOpeningEntryToolStripMenuItem.Name = "LedgerOpeningEntryToolStripMenuItem"
        Me.LedgerOpeningEntryToolStripMenuItem.Text = "Ledger Opening Entry"
        Me.ToolStripMenuItem98.Name = "ToolStripMenuItem98"
        Me.ToolStripMenuItem98.Text = "Calculator"
        Me.GeneralStockToolStripMenuItem.Name = "GeneralStockToolStripMenuItem"
        Me.GeneralStockToolStripMenuItem.Text = "General Stock"
        Me.ItemInwardReportToolStripMenuItem.Name = "ItemInwardReportToolStripMenuItem"
        Me.ItemInwardReportToolStripMenuItem.Text = "Item Inward Report"
        Me.ItemOutwardReportToolStripMenuItem.Name = "ItemOutwardReportToolStripMenuItem"
        Me.ItemOutwardReportToolStripMenuItem.Text = "Item Outward Report"
        Me.ToolStripMenuItem99.Name = "ToolStripMenuItem99"
        Me.ToolStripMenuItem99.Text = "Stock Reports"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripMenuItem100.Name = "ToolStripMenuItem100"
        Me.ToolStripMenuItem100.Text = "Order Reports"
        Me.CustomerOrderPendingReportsToolStripMenuItem.Name = "CustomerOrderPendingReportsToolStripMenuItem"
        Me.CustomerOrderPendingReportsToolStripMenuItem.Text = "Customer Order Pending Reports"
        Me.SubOrderOutstandingStockToolStripMenuItem.Name = "SubOrderOutstandingStockToolStripMenuItem"
        Me.SubOrderOutstandingStockToolStripMenuItem.Text = "Sub Order Outstanding Stock"
        Me.SalesRepPartyPendingOrdersToolStripMenuItem.Name = "SalesRepPartyPendingOrdersToolStripMenuItem"
        Me.SalesRepPartyPendingOrdersToolStripMenuItem.Text = "Sales Rep Party Pending Orders"
        Me.SalesRepPartyOrderStatusToolStripMenuItem.Name = "SalesRepPartyOrderStatusToolStripMenuItem"
        Me.SalesRepPartyOrderStatusToolStripMenuItem.Text = "Sales Rep Party Order Status"
        Me.ParticularOrderDespatchReportToolStripMenuItem.Name = "ParticularOrderDespatchReportToolStripMenuItem"
        Me.ParticularOrderDespatchReportToolStripMenuItem.Text = "Particular Order Despatch Report"
        Me.InwardReportToolStripMenuItem.Name = "InwardReportToolStripMenuItem"
        Me.InwardReportToolStripMenuItem.Text = "Inward Report"
        Me.IssueReceiveListToolStripMenuItem.Name = "IssueReceiveListToolStripMenuItem"
        Me.IssueReceiveListToolStripMenuItem.Text = "Issue Receive List"
        Me.ToolStripMenuItem101.Name = "ToolStripMenuItem101"
        Me.ToolStripMenuItem101.Text = "Production Report"
        Me.SalesRepTurnOverReportToolStripMenuItem.Name = "SalesRepTurnOverReportToolStripMenuItem"
        Me.SalesRepTurnOverReportToolStripMenuItem.Text = "Sales Rep Turn Over Report"
        Me.SalesRepCollectionReportToolStripMenuItem.Name = "SalesRepCollectionReportToolStripMenuItem"
        Me.SalesRepCollectionReportToolStripMenuItem.Text = "Sales Rep Collection Report"
        Me.SupplierBalPaymentListToolStripMenuItem.Name = "SupplierBalPaymentListToolStripMenuItem"
        Me.SupplierBalPaymentListToolStripMenuItem.Text = "Supplier Bal Payment List"
        Me.PaymentReportToolStripMenuItem.Name = "PaymentReportToolStripMenuItem"
        Me.PaymentReportToolStripMenuItem.Text = "Payment Report"
        Me.BillwiseSettlementReportToolStripMenuItem1.Name = "BillwiseSettlementReportToolStripMenuItem1"
        Me.BillwiseSettlementReportToolStripMenuItem1.Text = "Billwise Settlement Report"
        Me.MonthwiseSalesReportToolStripMenuItem.Name = "MonthwiseSalesReportToolStripMenuItem"
        Me.MonthwiseSalesReportToolStripMenuItem.Text = "Monthwise Sales Report"
        Me.CustomerOutstandingReportToolStripMenuItem.Name = "CustomerOutstandingReportToolStripMenuItem"
        Me.CustomerOutstandingReportToolStripMenuItem.Text = "Customer Outstanding Report"
        Me.PartywiseTurnOverListToolStripMenuItem.Name = "PartywiseTurnOverListToolStripMenuItem"
        Me.PartywiseTurnOverListToolStripMenuItem.Text = "Partywise Turn Over List"
        Me.ReceiptReportToolStripMenuItem.Name = "ReceiptReportToolStripMenuItem"
        Me.ReceiptReportToolStripMenuItem.Text = "Receipt Report"
        Me.BillwiseSettlementReportToolStripMenuItem.Name = "BillwiseSettlementReportToolStripMenuItem"
        Me.BillwiseSettlementReportToolStripMenuItem.Text = "Billwise Settlement Report"
        Me.VATSalesTaxStatementToolStripMenuItem.Name = "VATSalesTaxStatementToolStripMenuItem"
        Me.VATSalesTaxStatementToolStripMenuItem.Text = "VAT Sales Tax Statement"
        Me.VatPurchaseTaxStatementToolStripMenuItem.Name = "VatPurchaseTaxStatementToolStripMenuItem"
        Me.VatPurchaseTaxStatementToolStripMenuItem.Text = "Vat Purchase Tax Statement"
        Me.ToolStripMenuItem95.Name = "ToolStripMenuItem95"
        Me.ToolStripMenuItem95.Text = "VAT Statements"
        Me.ToolStripMenuItem111.Name = "ToolStripMenuItem111"
        Me.ToolStripMenuItem111.Text = "Payroll Reports"
        Me.SingleEmployeeAttendanceToolStripMenuItem.Name = "SingleEmployeeAttendanceToolStripMenuItem"
        Me.SingleEmployeeAttendanceToolStripMenuItem.Text = "Single Employee Attendance"
        Me.AttendanceSummaryToolStripMenuItem.Name = "AttendanceSummaryToolStripMenuItem"
        Me.AttendanceSummaryToolStripMenuItem.Text = "Attendance Summary"
        Me.EmployeePermissionEntryToolStripMenuItem.Name = "EmployeePermissionEntryToolStripMenuItem"
        Me.EmployeePermissionEntryToolStripMenuItem.Text = "Employee Permission Entry"
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.SalaryStatementToolStripMenuItem.Name = "SalaryStatementToolStripMenuItem"
        Me.SalaryStatementToolStripMenuItem.Text = "Salary Statement"
        Me.SalaryStructureToolStripMenuItem.Name = "SalaryStructureToolStripMenuItem"
        Me.SalaryStructureToolStripMenuItem.Text = "Salary Structure"
        Me.EmployeeDebitEntryToolStripMenuItem.Name = "EmployeeDebitEntryToolStripMenuItem"
        Me.EmployeeDebitEntryToolStripMenuItem.Text = "Employee Debit Entry"
        Me.PayslipPrintToolStripMenuItem.Name = "PayslipPrintToolStripMenuItem"
        Me.PayslipPrintToolStripMenuItem.Text = "Payslip Print"
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.SalesRepTourInfoToolStripMenuItem.Name = "SalesRepTourInfoToolStripMenuItem"
        Me.SalesRepTourInfoToolStripMenuItem.Text = "Sales Rep Tour Info"
        Me.LeaveReserveEncashToolStripMenuItem.Name = "LeaveReserveEncashToolStripMenuItem"
        Me.LeaveReserveEncashToolStripMenuItem.Text = "Leave Reserve Encash"
        Me.LeaveOpeningToolStripMenuItem.Name = "LeaveOpeningToolStripMenuItem"
        Me.LeaveOpeningToolStripMenuItem.Text = "Leave Opening"
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Text = "Web Browser"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.LastPurchasePriceListToolStripMenuItem.Name = "LastPurchasePriceListToolStripMenuItem"
        Me.LastPurchasePriceListToolStripMenuItem.Text = "Last Purchase Price List"
        Me.LastSalesReportToolStripMenuItem.Name = "LastSalesReportToolStripMenuItem"
        Me.LastSalesReportToolStripMenuItem.Text = "Last Sales Report"
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Text = "Area Chart"
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Text = "Column Chart"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Text = "SQL Window"
        Me.AllLedgerPrintToolStripMenuItem.Name = "AllLedgerPrintToolStripMenuItem"
        Me.AllLedgerPrintToolStripMenuItem.Text = "All Ledger Print"
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Text = "Cheque Print"
        Me.DailyUsageReportToolStripMenuItem.Name = "DailyUsageReportToolStripMenuItem"
        Me.DailyUsageReportToolStripMenuItem.Text = "Daily Usage Report"
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Text = "Price List"
        Me.ItemOpeningChangeToolStripMenuItem.Name = "ItemOpeningChangeToolStripMenuItem"
        Me.ItemOpeningChangeToolStripMenuItem.Text = "Item Opening Change"
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Text = "Single Item Stock Ledger"
        Me.LedgerMonthlyBreakUpToolStripMenuItem.Name = "LedgerMonthlyBreakUpToolStripMenuItem"
        Me.LedgerMonthlyBreakUpToolStripMenuItem.Text = "Ledger Monthly Break Up"
        Me.PendingBoxInfoToolStripMenuItem.Name = "PendingBoxInfoToolStripMenuItem"
        Me.PendingBoxInfoToolStripMenuItem.Text = "Pending Box Info"
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.CreateInventoryVoucherTypeToolStripMenuItem.Name = "CreateInventoryVoucherTypeToolStripMenuItem"
        Me.CreateInventoryVoucherTypeToolStripMenuItem.Text = "Create Inventory Voucher Type"
        Me.MenuJobIn.Name = "MenuJobIn"
        Me.MenuJobIn.Text = "Job Work"
        Me.RawMaterialInwardToolStripMenuItem.Name = "RawMaterialInwardToolStripMenuItem"
        Me.RawMaterialInwardToolStripMenuItem.Text = "Raw Material Inward"
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.JobCardToolStripMenuItem.Name = "JobCardToolStripMenuItem"
        Me.JobCardToolStripMenuItem.Text = "Job Card"
        Me.ProductionEntryToolStripMenuItem.Name = "ProductionEntryToolStripMenuItem"
        Me.ProductionEntryToolStripMenuItem.Text = "Production Entry"
        Me.OutwardDCToolStripMenuItem.Name = "OutwardDCToolStripMenuItem"
        Me.OutwardDCToolStripMenuItem.Text = "Outward DC"
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.JobWorkBillToolStripMenuItem.Name = "JobWorkBillToolStripMenuItem"
        Me.JobWorkBillToolStripMenuItem.Text = "Job Work Bill"
        Me.BillDueDaysListToolStripMenuItem.Name = "BillDueDaysListToolStripMenuItem"
        Me.BillDueDaysListToolStripMenuItem.Text = "Bill Due Days List"
        Me.ReceiptToolStripMenuItem.Name = "ReceiptToolStripMenuItem"
        Me.ReceiptToolStripMenuItem.Text = "Receipt"
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.JobWorkReceivablesToolStripMenuItem.Name = "JobWorkReceivablesToolStripMenuItem"
        Me.JobWorkReceivablesToolStripMenuItem.Text = "Job Work Receivables"
        Me.ToolStripMenuItem61.Name = "ToolStripMenuItem61"
        Me.ToolStripMenuItem61.Text = "Cost Centre Master"
        Me.ToolStripMenuItem112.Name = "ToolStripMenuItem112"
        Me.ToolStripMenuItem112.Text = "Daily Usage"
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Text = "Download Updates"
        Me.ToolStripMenuItem113.Name = "ToolStripMenuItem113"
        Me.ToolStripMenuItem113.Text = "Login"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripMenuItem117.Name = "ToolStripMenuItem117"
        Me.ToolStripMenuItem117.Text = "New Calendar Event"
        Me.ToolStripMenuItem118.Name = "ToolStripMenuItem118"
        Me.ToolStripMenuItem118.Text = "Calendar Schedule"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Date"
        Me.GodownItemStockTrackingToolStripMenuItem.Name = "GodownItemStockTrackingToolStripMenuItem"
        Me.GodownItemStockTrackingToolStripMenuItem.Text = "Godown Item Stock Tracking"
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Text = "Item Price"
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Text = "Cash Purchase Bill"
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Text = "Sales DC Report"
        Me.menuServiceItem.Name = "menuServiceItem"
        Me.menuServiceItem.Text = "Service"
        Me.CallRegisterToolStripMenuItem.Name = "CallRegisterToolStripMenuItem"
        Me.CallRegisterToolStripMenuItem.Text = "Call Register"
        Me.CallAllotmentToolStripMenuItem.Name = "CallAllotmentToolStripMenuItem"
        Me.CallAllotmentToolStripMenuItem.Text = "Call Allotment"
        Me.CallReportToolStripMenuItem.Name = "CallReportToolStripMenuItem"
        Me.CallReportToolStripMenuItem.Text = "Call Report"
        Me.ToolStripMenuItem85.Name = "ToolStripMenuItem85"
        Me.WarrentyInfoRecordToolStripMenuItem.Name = "WarrentyInfoRecordToolStripMenuItem"
        Me.WarrentyInfoRecordToolStripMenuItem.Text = "Warrenty Info Record"
        Me.SupplierSubmissionToolStripMenuItem.Name = "SupplierSubmissionToolStripMenuItem"
        Me.SupplierSubmissionToolStripMenuItem.Text = "Supplier Submission"
        Me.ReplacementReceiveToolStripMenuItem.Name = "ReplacementReceiveToolStripMenuItem"
        Me.ReplacementReceiveToolStripMenuItem.Text = "Replacement Receive"
        Me.CustomerSubmissionToolStripMenuItem.Name = "CustomerSubmissionToolStripMenuItem"
        Me.CustomerSubmissionToolStripMenuItem.Text = "Customer Submission"
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem86.Name = "ToolStripMenuItem86"
        Me.ToolStripMenuItem86.Text = "Warrenty Reports"
        Me.ToolStripMenuItem96.Name = "ToolStripMenuItem96"
        Me.ToolStripMenuItem96.Text = "Service Reports"
        Me.AnnualMaintenanceContractToolStripMenuItem.Name = "AnnualMaintenanceContractToolStripMenuItem"
        Me.AnnualMaintenanceContractToolStripMenuItem.Text = "Annual Maintenance Contract"
        Me.ToolStripMenuItem97.Name = "ToolStripMenuItem97"
        Me.MaterialRentalToolStripMenuItem.Name = "MaterialRentalToolStripMenuItem"
        Me.MaterialRentalToolStripMenuItem.Text = "Material Rental"
        Me.ToolStripMenuItem102.Name = "ToolStripMenuItem102"
        Me.ToolStripMenuItem102.Text = "Service Contract List"
        Me.SerialSearchToolStripMenuItem.Name = "SerialSearchToolStripMenuItem"
        Me.SerialSearchToolStripMenuItem.Text = "Serial Search"
        Me.AgentCommissionReportToolStripMenuItem.Name = "AgentCommissionReportToolStripMenuItem"
        Me.AgentCommissionReportToolStripMenuItem.Text = "Agent Commission Report"
        Me.ToolStripMenuItem103.Name = "ToolStripMenuItem103"
        Me.ToolStripMenuItem103.Text = "Shrink Database"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip9.Name = "ToolStrip9"
        Me.ToolStrip10.Name = "ToolStrip10"
        Me.ToolStrip11.Name = "ToolStrip11"
        Me.ToolStrip12.Name = "ToolStrip12"
        Me.ToolStrip14.Name = "ToolStrip14"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.StatusStrip.Name = "StatusStrip"
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.StatusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup1, Me.NavBarGroup2, Me.NavBarGroup3, Me.NavBarGroup4, Me.NavBarGroup8, Me.NavBarGroup6, Me.NavBarGroup7, Me.NavBarGroup9})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavBarItem3, Me.NavBarItem2, Me.NavBarItem1, Me.NavBarItem4, Me.NavBarItem5, Me.NavBarItem6, Me.NavBarItem8, Me.NavBarItem9, Me.NavBarItem10, Me.NavBarItem11, Me.NavBarItem12, Me.NavBarItem13, Me.NavBarItem14, Me.NavBarItem15, Me.NavBarItem16, Me.NavBarItem17, Me.NavBarItem18, Me.NavBarItem19, Me.NavBarItem20, Me.NavBarItem21, Me.NavBarItem22, Me.NavBarItem23, Me.NavBarItem24, Me.NavBarItem25, Me.NavBarItem26, Me.NavBarItem27, Me.NavBarItem29, Me.NavBarItem28, Me.NavBarItem30, Me.NavBarItem31, Me.NavBarItem32, Me.NavBarItem33, Me.NavBarItem34, Me.NavBarItem35, Me.NavBarItem36, Me.NavBarItem37, Me.NavBarItem38, Me.NavBarItem39, Me.NavBarItem40, Me.NavBarItem41, Me.NavBarItem42, Me.NavBarItem43, Me.NavBarItem44, Me.NavBarItem45, Me.NavBarItem46, Me.NavBarItem57, Me.NavBarItem58, Me.NavBarItem59, Me.NavBarItem60, Me.NavBarItem61, Me.NavBarItem62, Me.NavBarItem63, Me.NavBarItem64, Me.NavBarItem65, Me.NavBarItem66, Me.NavBarItem67, Me.NavBarItem68, Me.NavBarItem69, Me.NavBarItem70, Me.NavBarItem71, Me.NavBarItem72, Me.NavBarItem73, Me.NavBarItem74, Me.NavBarItem75, Me.NavBarItem76})
        Me.NavBarGroup1.Caption = "Company"
        Me.NavBarGroup1.Name = "NavBarGroup1"
        Me.NavBarGroup1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem1), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem2), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem6), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem8), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem9), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem10), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem64), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem65), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem76)})
        Me.NavBarGroup2.Caption = "Supplier"
        Me.NavBarGroup2.Name = "NavBarGroup2"
        Me.NavBarGroup2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem19), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem20), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem21), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem22), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem23), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem24), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem25), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem26)})
        Me.NavBarGroup3.Caption = "Customer"
        Me.NavBarGroup3.Name = "NavBarGroup3"
        Me.NavBarGroup3.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem11), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem12), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem13), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem14), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem15), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem16), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem17), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem18), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem27), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem28)})
        Me.NavBarGroup4.Caption = "Accounts"
        Me.NavBarGroup4.Name = "NavBarGroup4"
        Me.NavBarGroup4.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem29), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem30), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem31), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem32), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem33), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem34), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem35), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem36), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem37), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem38), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem39), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem45), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem46)})
        Me.NavBarGroup8.Caption = "Banking"
        Me.NavBarGroup8.Name = "NavBarGroup8"
        Me.NavBarGroup8.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem66), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem67), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem68), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem69), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem70)})
        Me.NavBarGroup6.Caption = "Payroll"
        Me.NavBarGroup6.Name = "NavBarGroup6"
        Me.NavBarGroup6.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem57), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem58), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem59), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem60), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem61), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem62), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem63)})
        Me.NavBarGroup7.Caption = "Auditor Desk"
        Me.NavBarGroup7.Name = "NavBarGroup7"
        Me.NavBarGroup7.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem40), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem41), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem42), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem43), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem44)})
        Me.NavBarGroup9.Caption = "Reports"
        Me.NavBarGroup9.Name = "NavBarGroup9"
        Me.NavBarGroup9.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem71), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem72), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem73), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem74), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem75)})
        Me.NavBarItem3.Name = "NavBarItem3"
        Me.NavBarItem2.Caption = "Change Date"
        Me.NavBarItem2.Name = "NavBarItem2"
        Me.NavBarItem1.Caption = "Open Company"
        Me.NavBarItem1.Name = "NavBarItem1"
        Me.NavBarItem4.Name = "NavBarItem4"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem6.Caption = "Calendar Schedule"
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem8.Caption = "Item Master"
        Me.NavBarItem8.Name = "NavBarItem8"
        Me.NavBarItem9.Caption = "Kit Master"
        Me.NavBarItem9.Name = "NavBarItem9"
        Me.NavBarItem10.Caption = "Company Settings"
        Me.NavBarItem10.Name = "NavBarItem10"
        Me.NavBarItem11.Caption = "Quotation"
        Me.NavBarItem11.Name = "NavBarItem11"
        Me.NavBarItem12.Caption = "Sales Order"
        Me.NavBarItem12.Name = "NavBarItem12"
        Me.NavBarItem13.Caption = "Delivery Challan"
        Me.NavBarItem13.Name = "NavBarItem13"
        Me.NavBarItem14.Caption = "Sale Bill"
        Me.NavBarItem14.Name = "NavBarItem14"
        Me.NavBarItem15.Caption = "Retail Sale Bill"
        Me.NavBarItem15.Name = "NavBarItem15"
        Me.NavBarItem16.Caption = "Sales Return"
        Me.NavBarItem16.Name = "NavBarItem16"
        Me.NavBarItem17.Caption = "NavBarItem 17"
        Me.NavBarItem17.Name = "NavBarItem17"
        Me.NavBarItem18.Caption = "NavBarItem 18"
        Me.NavBarItem18.Name = "NavBarItem18"
        Me.NavBarItem19.Caption = "New Ledger"
        Me.NavBarItem19.Name = "NavBarItem19"
        Me.NavBarItem20.Caption = "Purchase Order"
        Me.NavBarItem20.Name = "NavBarItem20"
        Me.NavBarItem21.Caption = "Purchase DC"
        Me.NavBarItem21.Name = "NavBarItem21"
        Me.NavBarItem22.Caption = "Cash Purchase Bill"
        Me.NavBarItem22.Name = "NavBarItem22"
        Me.NavBarItem23.Caption = "NavBarItem 23"
        Me.NavBarItem23.Name = "NavBarItem23"
        Me.NavBarItem24.Caption = "Purchase Return"
        Me.NavBarItem24.Name = "NavBarItem24"
        Me.NavBarItem25.Caption = "Supplier Payment"
        Me.NavBarItem25.Name = "NavBarItem25"
        Me.NavBarItem26.Caption = "Supplier Payment"
        Me.NavBarItem26.Name = "NavBarItem26"
        Me.NavBarItem27.Caption = "Sales Price Level"
        Me.NavBarItem27.Name = "NavBarItem27"
        Me.NavBarItem29.Caption = "New Ledger"
        Me.NavBarItem29.Name = "NavBarItem29"
        Me.NavBarItem28.Caption = "Sales Price Level"
        Me.NavBarItem28.Name = "NavBarItem28"
        Me.NavBarItem30.Caption = "Journal"
        Me.NavBarItem30.Name = "NavBarItem30"
        Me.NavBarItem31.Caption = "Contra"
        Me.NavBarItem31.Name = "NavBarItem31"
        Me.NavBarItem32.Caption = "Purchase"
        Me.NavBarItem32.Name = "NavBarItem32"
        Me.NavBarItem33.Caption = "Debit Note"
        Me.NavBarItem33.Name = "NavBarItem33"
        Me.NavBarItem34.Caption = "Payment"
        Me.NavBarItem34.Name = "NavBarItem34"
        Me.NavBarItem35.Caption = "Sales"
        Me.NavBarItem35.Name = "NavBarItem35"
        Me.NavBarItem36.Caption = "Credit Note"
        Me.NavBarItem36.Name = "NavBarItem36"
        Me.NavBarItem37.Caption = "Receipt"
        Me.NavBarItem37.Name = "NavBarItem37"
        Me.NavBarItem38.Caption = "Credit Note"
        Me.NavBarItem38.Name = "NavBarItem38"
        Me.NavBarItem39.Caption = "Debit Note"
        Me.NavBarItem39.Name = "NavBarItem39"
        Me.NavBarItem40.Caption = "Day Book"
        Me.NavBarItem40.Name = "NavBarItem40"
        Me.NavBarItem41.Caption = "Ledger"
        Me.NavBarItem41.Name = "NavBarItem41"
        Me.NavBarItem42.Caption = "Balance Sheet"
        Me.NavBarItem42.Name = "NavBarItem42"
        Me.NavBarItem43.Caption = "Profit and Loss Account"
        Me.NavBarItem43.Name = "NavBarItem43"
        Me.NavBarItem44.Caption = "Trial Balance"
        Me.NavBarItem44.Name = "NavBarItem44"
        Me.NavBarItem45.Caption = "New Ledger"
        Me.NavBarItem45.Name = "NavBarItem45"
        Me.NavBarItem46.Caption = "Group Master"
        Me.NavBarItem46.Name = "NavBarItem46"
        Me.NavBarItem57.Caption = "Attendance"
        Me.NavBarItem57.Name = "NavBarItem57"
        Me.NavBarItem58.Caption = "NavBarItem 58"
        Me.NavBarItem58.Name = "NavBarItem58"
        Me.NavBarItem59.Caption = "NavBarItem 59"
        Me.NavBarItem59.Name = "NavBarItem59"
        Me.NavBarItem60.Caption = "NavBarItem 60"
        Me.NavBarItem60.Name = "NavBarItem60"
        Me.NavBarItem61.Caption = "NavBarItem 61"
        Me.NavBarItem61.Name = "NavBarItem61"
        Me.NavBarItem62.Caption = "NavBarItem 62"
        Me.NavBarItem62.Name = "NavBarItem62"
        Me.NavBarItem63.Caption = "NavBarItem 63"
        Me.NavBarItem63.Name = "NavBarItem63"
        Me.NavBarItem64.Caption = "New Company"
        Me.NavBarItem64.Name = "NavBarItem64"
        Me.NavBarItem65.Caption = "Open Company"
        Me.NavBarItem65.Name = "NavBarItem65"
        Me.NavBarItem66.Caption = "NavBarItem 66"
        Me.NavBarItem66.Name = "NavBarItem66"
        Me.NavBarItem67.Caption = "NavBarItem 67"
        Me.NavBarItem67.Name = "NavBarItem67"
        Me.NavBarItem68.Caption = "NavBarItem 68"
        Me.NavBarItem68.Name = "NavBarItem68"
        Me.NavBarItem69.Caption = "NavBarItem 69"
        Me.NavBarItem69.Name = "NavBarItem69"
        Me.NavBarItem70.Caption = "NavBarItem 70"
        Me.NavBarItem70.Name = "NavBarItem70"
        Me.NavBarItem71.Caption = "NavBarItem 71"
        Me.NavBarItem71.Name = "NavBarItem71"
        Me.NavBarItem72.Caption = "NavBarItem 72"
        Me.NavBarItem72.Name = "NavBarItem72"
        Me.NavBarItem73.Caption = "NavBarItem 73"
        Me.NavBarItem73.Name = "NavBarItem73"
        Me.NavBarItem74.Caption = "NavBarItem 74"
        Me.NavBarItem74.Name = "NavBarItem74"
        Me.NavBarItem75.Caption = "NavBarItem 75"
        Me.NavBarItem75.Name = "NavBarItem75"
        Me.NavBarItem76.Caption = "General Settings"
        Me.NavBarItem76.Name = "NavBarItem76"
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroup1
        Me.NavBarGroup1.Expanded = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.NavBarControl1)
        Me.NavBarControl1.Location = New System.Drawing.Point(10, 40)
        Me.NavBarControl1.Size = New System.Drawing.Size(200, 24)
        Me.SplitContainer1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelSide)
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelSide.Controls.Add(Me.TreeView2)
        Me.PanelSide.Controls.Add(Me.TreeView1)
        Me.TreeView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabPage1.Controls.Add(Me.PanelComp)
        Me.XtraTabPage1.Controls.Add(Me.PanelSup)
        Me.XtraTabPage1.Controls.Add(Me.PanelCustomer)
        Me.XtraTabPage1.Controls.Add(Me.PanelAccounts)
        Me.XtraTabPage1.Controls.Add(Me.PanelAuditor)
        Me.XtraTabPage1.Controls.Add(Me.PanelJobWork)
        Me.XtraTabPage1.Controls.Add(Me.PanelPayroll)
        Me.XtraTabPage1.Controls.Add(Me.PanelReports)
        Me.XtraTabPage1.Controls.Add(Me.Panel1)
        Me.PanelComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSup.Visible = False
        Me.PanelCustomer.Visible = False
        Me.PanelAccounts.Visible = False
        Me.PanelAuditor.Visible = False
        Me.PanelJobWork.Visible = False
        Me.PanelPayroll.Visible = False
        Me.PanelReports.Visible = False
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabPage2.Controls.Add(Me.WebBrowser1)
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Controls.Add(Me.ToolStrip2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Size = New System.Drawing.Size(300, 20)
        Me.Label1.Text = ""
        Me.Label7.Location = New System.Drawing.Point(10, 70)
        Me.Label7.Size = New System.Drawing.Size(300, 20)
        Me.Label7.Text = "Current Period :"
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Size = New System.Drawing.Size(300, 20)
        Me.Label4.Text = "Bill Print Setting"
        Me.Label5.Location = New System.Drawing.Point(10, 130)
        Me.Label5.Size = New System.Drawing.Size(300, 20)
        Me.Label5.Text = "www"
        Me.PanelComp.Controls.Add(Me.ToolStrip11)
        Me.PanelComp.Controls.Add(Me.Label16)
        Me.PanelComp.Controls.Add(Me.Label9)
        Me.PanelComp.Controls.Add(Me.SimpleButton43)
        Me.PanelComp.Controls.Add(Me.SimpleButton44)
        Me.PanelComp.Controls.Add(Me.PictureBox9)
        Me.PanelComp.Controls.Add(Me.LinkLabel7)
        Me.PanelComp.Controls.Add(Me.PictureBox14)
        Me.PanelComp.Controls.Add(Me.LinkLabel12)
        Me.PanelComp.Controls.Add(Me.PictureBox11)
        Me.PanelComp.Controls.Add(Me.PictureBox12)
        Me.PanelComp.Controls.Add(Me.LinkLabel10)
        Me.PanelComp.Controls.Add(Me.PictureBox10)
        Me.PanelComp.Controls.Add(Me.LinkLabel8)
        Me.PanelComp.Controls.Add(Me.PictureBox15)
        Me.PanelComp.Controls.Add(Me.LinkLabel13)
        Me.PanelComp.Controls.Add(Me.PictureBox16)
        Me.PanelComp.Controls.Add(Me.LinkLabel14)
        Me.PanelComp.Controls.Add(Me.PictureBox19)
        Me.PanelComp.Controls.Add(Me.LinkLabel17)
        Me.PanelComp.Controls.Add(Me.PictureBox17)
        Me.PanelComp.Controls.Add(Me.LinkLabel18)
        Me.PanelComp.Controls.Add(Me.PictureBox18)
        Me.PanelComp.Controls.Add(Me.LinkLabel16)
        Me.PanelComp.Controls.Add(Me.PictureBox38)
        Me.ToolStrip11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Location = New System.Drawing.Point(10, 40)
        Me.Label16.Size = New System.Drawing.Size(200, 24)
        Me.Label16.Text = "Company"
        Me.Label9.Location = New System.Drawing.Point(10, 70)
        Me.Label9.Size = New System.Drawing.Size(200, 24)
        Me.Label9.Text = "Company Tasks"
        Me.SimpleButton43.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton43.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton43.Text = "New Company"
        Me.SimpleButton44.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton44.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton44.Text = "Open Company"
        Me.PictureBox9.Location = New System.Drawing.Point(10, 220)
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel7.Location = New System.Drawing.Point(40, 220)
        Me.LinkLabel7.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel7.Text = "Change Date"
        Me.PictureBox14.Location = New System.Drawing.Point(10, 250)
        Me.PictureBox14.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel12.Location = New System.Drawing.Point(40, 250)
        Me.LinkLabel12.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel12.Text = "Open Company"
        Me.PictureBox11.Location = New System.Drawing.Point(10, 280)
        Me.PictureBox11.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox12.Location = New System.Drawing.Point(10, 310)
        Me.PictureBox12.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel10.Location = New System.Drawing.Point(40, 310)
        Me.LinkLabel10.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel10.Text = "New Godown"
        Me.PictureBox10.Location = New System.Drawing.Point(10, 340)
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel8.Location = New System.Drawing.Point(40, 340)
        Me.LinkLabel8.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel8.Text = "Budget"
        Me.PictureBox15.Location = New System.Drawing.Point(10, 370)
        Me.PictureBox15.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel13.Location = New System.Drawing.Point(40, 370)
        Me.LinkLabel13.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel13.Text = "Kit Master"
        Me.PictureBox16.Location = New System.Drawing.Point(10, 400)
        Me.PictureBox16.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel14.Location = New System.Drawing.Point(40, 400)
        Me.LinkLabel14.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel14.Text = "Item Master"
        Me.PictureBox19.Location = New System.Drawing.Point(290, 40)
        Me.PictureBox19.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel17.Location = New System.Drawing.Point(320, 40)
        Me.LinkLabel17.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel17.Text = "Company Settings"
        Me.PictureBox17.Location = New System.Drawing.Point(290, 70)
        Me.PictureBox17.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel18.Location = New System.Drawing.Point(320, 70)
        Me.LinkLabel18.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel18.Text = "Calendar Schedule"
        Me.PictureBox18.Location = New System.Drawing.Point(290, 100)
        Me.PictureBox18.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel16.Location = New System.Drawing.Point(320, 100)
        Me.LinkLabel16.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel16.Text = "New Calendar Event"
        Me.PictureBox38.Location = New System.Drawing.Point(290, 130)
        Me.PictureBox38.Size = New System.Drawing.Size(24, 24)
        Me.PanelSup.Controls.Add(Me.ToolStrip5)
        Me.PanelSup.Controls.Add(Me.Label8)
        Me.PanelSup.Controls.Add(Me.PictureBox3)
        Me.PanelSup.Controls.Add(Me.LinkLabel1)
        Me.PanelSup.Controls.Add(Me.PictureBox4)
        Me.PanelSup.Controls.Add(Me.LinkLabel2)
        Me.PanelSup.Controls.Add(Me.PictureBox5)
        Me.PanelSup.Controls.Add(Me.LinkLabel3)
        Me.PanelSup.Controls.Add(Me.PictureBox6)
        Me.PanelSup.Controls.Add(Me.LinkLabel4)
        Me.PanelSup.Controls.Add(Me.PictureBox8)
        Me.PanelSup.Controls.Add(Me.LinkLabel6)
        Me.PanelSup.Controls.Add(Me.PictureBox7)
        Me.PanelSup.Controls.Add(Me.LinkLabel5)
        Me.PanelSup.Controls.Add(Me.GroupControl1)
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Location = New System.Drawing.Point(10, 40)
        Me.Label8.Size = New System.Drawing.Size(200, 24)
        Me.Label8.Text = "Supplier Tasks"
        Me.PictureBox3.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel1.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel1.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel1.Text = "Purchase Price Level"
        Me.PictureBox4.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel2.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel2.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel2.Text = "Item Master"
        Me.PictureBox5.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel3.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel3.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel3.Text = "Kit Master"
        Me.PictureBox6.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel4.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel4.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel4.Text = "New Ledger"
        Me.PictureBox8.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox8.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel6.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel6.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel6.Text = "LinkLabel 6"
        Me.PictureBox7.Location = New System.Drawing.Point(10, 220)
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel5.Location = New System.Drawing.Point(40, 220)
        Me.LinkLabel5.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel5.Text = "LinkLabel 5"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 250)
        Me.GroupControl1.Size = New System.Drawing.Size(260, 250)
        Me.GroupControl1.Text = "Purchase"
        Me.GroupControl1.Controls.Add(Me.SimpleButton9)
        Me.GroupControl1.Controls.Add(Me.SimpleButton10)
        Me.GroupControl1.Controls.Add(Me.SimpleButton11)
        Me.GroupControl1.Controls.Add(Me.SimpleButton12)
        Me.GroupControl1.Controls.Add(Me.SimpleButton13)
        Me.GroupControl1.Controls.Add(Me.SimpleButton14)
        Me.GroupControl1.Controls.Add(Me.SimpleButton15)
        Me.SimpleButton9.Location = New System.Drawing.Point(10, 40)
        Me.SimpleButton9.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton9.Text = "Purchase Order"
        Me.SimpleButton10.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton10.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton10.Text = "Cash Purchase Bill"
        Me.SimpleButton11.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton11.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton11.Text = "Supplier Payment"
        Me.SimpleButton12.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton12.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton12.Text = "Purchase DC"
        Me.SimpleButton13.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton13.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton13.Text = "Supplier Payment"
        Me.SimpleButton14.Location = New System.Drawing.Point(10, 190)
        Me.SimpleButton14.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton14.Text = "SimpleButton 14"
        Me.SimpleButton15.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton15.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton15.Text = "Purchase Return"
        Me.PanelCustomer.Controls.Add(Me.ToolStrip4)
        Me.PanelCustomer.Controls.Add(Me.Label10)
        Me.PanelCustomer.Controls.Add(Me.PictureBox21)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel19)
        Me.PanelCustomer.Controls.Add(Me.PictureBox22)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel20)
        Me.PanelCustomer.Controls.Add(Me.PictureBox23)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel21)
        Me.PanelCustomer.Controls.Add(Me.PictureBox24)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel22)
        Me.PanelCustomer.Controls.Add(Me.PictureBox25)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel23)
        Me.PanelCustomer.Controls.Add(Me.PictureBox26)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel24)
        Me.PanelCustomer.Controls.Add(Me.PictureBox28)
        Me.PanelCustomer.Controls.Add(Me.LinkLabel25)
        Me.PanelCustomer.Controls.Add(Me.GroupControl2)
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Location = New System.Drawing.Point(10, 40)
        Me.Label10.Size = New System.Drawing.Size(200, 24)
        Me.Label10.Text = "Customer Tasks"
        Me.PictureBox21.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox21.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel19.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel19.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel19.Text = "LinkLabel 19"
        Me.PictureBox22.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox22.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel20.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel20.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel20.Text = "LinkLabel 20"
        Me.PictureBox23.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox23.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel21.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel21.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel21.Text = "New Ledger"
        Me.PictureBox24.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox24.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel22.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel22.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel22.Text = "Kit Master"
        Me.PictureBox25.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox25.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel23.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel23.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel23.Text = "Item Master"
        Me.PictureBox26.Location = New System.Drawing.Point(10, 220)
        Me.PictureBox26.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel24.Location = New System.Drawing.Point(40, 220)
        Me.LinkLabel24.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel24.Text = "Sales Price Level"
        Me.PictureBox28.Location = New System.Drawing.Point(10, 250)
        Me.PictureBox28.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel25.Location = New System.Drawing.Point(40, 250)
        Me.LinkLabel25.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel25.Text = "Quotation"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 280)
        Me.GroupControl2.Size = New System.Drawing.Size(260, 280)
        Me.GroupControl2.Text = "Sales"
        Me.GroupControl2.Controls.Add(Me.ToolStrip8)
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton4)
        Me.GroupControl2.Controls.Add(Me.SimpleButton5)
        Me.GroupControl2.Controls.Add(Me.SimpleButton6)
        Me.GroupControl2.Controls.Add(Me.SimpleButton7)
        Me.GroupControl2.Controls.Add(Me.SimpleButton8)
        Me.ToolStrip8.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 40)
        Me.SimpleButton2.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton2.Text = "Sales Order"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton3.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton3.Text = "Retail Sale Bill"
        Me.SimpleButton4.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton4.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton4.Text = "Customer Receipt"
        Me.SimpleButton5.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton5.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton5.Text = "SimpleButton 5"
        Me.SimpleButton6.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton6.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton6.Text = "Sales Return"
        Me.SimpleButton7.Location = New System.Drawing.Point(10, 190)
        Me.SimpleButton7.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton7.Text = "Sale Bill"
        Me.SimpleButton8.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton8.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton8.Text = "Delivery Challan"
        Me.PanelAccounts.Controls.Add(Me.ToolStrip9)
        Me.PanelAccounts.Controls.Add(Me.Label6)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton16)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton17)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton18)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton19)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton20)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton21)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton22)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton23)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton24)
        Me.PanelAccounts.Controls.Add(Me.SimpleButton25)
        Me.PanelAccounts.Controls.Add(Me.Label11)
        Me.PanelAccounts.Controls.Add(Me.PictureBox30)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel26)
        Me.PanelAccounts.Controls.Add(Me.PictureBox31)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel27)
        Me.PanelAccounts.Controls.Add(Me.PictureBox32)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel28)
        Me.PanelAccounts.Controls.Add(Me.PictureBox33)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel29)
        Me.PanelAccounts.Controls.Add(Me.PictureBox34)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel30)
        Me.PanelAccounts.Controls.Add(Me.PictureBox35)
        Me.PanelAccounts.Controls.Add(Me.LinkLabel31)
        Me.ToolStrip9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Location = New System.Drawing.Point(10, 40)
        Me.Label6.Size = New System.Drawing.Size(200, 24)
        Me.Label6.Text = "Vouchers"
        Me.SimpleButton16.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton16.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton16.Text = "Journal"
        Me.SimpleButton17.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton17.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton17.Text = "Contra"
        Me.SimpleButton18.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton18.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton18.Text = "Sales"
        Me.SimpleButton19.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton19.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton19.Text = "Purchase"
        Me.SimpleButton20.Location = New System.Drawing.Point(10, 190)
        Me.SimpleButton20.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton20.Text = "Debit Note"
        Me.SimpleButton21.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton21.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton21.Text = "Debit Note"
        Me.SimpleButton22.Location = New System.Drawing.Point(10, 250)
        Me.SimpleButton22.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton22.Text = "Receipt"
        Me.SimpleButton23.Location = New System.Drawing.Point(10, 280)
        Me.SimpleButton23.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton23.Text = "Payment"
        Me.SimpleButton24.Location = New System.Drawing.Point(10, 310)
        Me.SimpleButton24.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton24.Text = "Credit Note"
        Me.SimpleButton25.Location = New System.Drawing.Point(10, 340)
        Me.SimpleButton25.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton25.Text = "Credit Note"
        Me.Label11.Location = New System.Drawing.Point(10, 370)
        Me.Label11.Size = New System.Drawing.Size(200, 24)
        Me.Label11.Text = "Ledgers"
        Me.PictureBox30.Location = New System.Drawing.Point(10, 400)
        Me.PictureBox30.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel26.Location = New System.Drawing.Point(40, 400)
        Me.LinkLabel26.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel26.Text = "Cash Book"
        Me.PictureBox31.Location = New System.Drawing.Point(290, 40)
        Me.PictureBox31.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel27.Location = New System.Drawing.Point(320, 40)
        Me.LinkLabel27.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel27.Text = "New Ledger"
        Me.PictureBox32.Location = New System.Drawing.Point(290, 70)
        Me.PictureBox32.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel28.Location = New System.Drawing.Point(320, 70)
        Me.LinkLabel28.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel28.Text = "Group Master"
        Me.PictureBox33.Location = New System.Drawing.Point(290, 100)
        Me.PictureBox33.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel29.Location = New System.Drawing.Point(320, 100)
        Me.LinkLabel29.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel29.Text = "Account Lists"
        Me.PictureBox34.Location = New System.Drawing.Point(290, 130)
        Me.PictureBox34.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel30.Location = New System.Drawing.Point(320, 130)
        Me.LinkLabel30.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel30.Text = "Customer Statement"
        Me.PictureBox35.Location = New System.Drawing.Point(290, 160)
        Me.PictureBox35.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel31.Location = New System.Drawing.Point(320, 160)
        Me.LinkLabel31.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel31.Text = "LinkLabel 31"
        Me.PanelAuditor.Controls.Add(Me.ToolStrip14)
        Me.PanelAuditor.Controls.Add(Me.SimpleButton27)
        Me.PanelAuditor.Controls.Add(Me.SimpleButton28)
        Me.PanelAuditor.Controls.Add(Me.SimpleButton29)
        Me.PanelAuditor.Controls.Add(Me.SimpleButton30)
        Me.PanelAuditor.Controls.Add(Me.SimpleButton31)
        Me.ToolStrip14.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton27.Location = New System.Drawing.Point(10, 40)
        Me.SimpleButton27.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton27.Text = "Day Book"
        Me.SimpleButton28.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton28.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton28.Text = "Ledger"
        Me.SimpleButton29.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton29.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton29.Text = "Balance Sheet"
        Me.SimpleButton30.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton30.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton30.Text = "Profit and Loss Account"
        Me.SimpleButton31.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton31.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton31.Text = "Trial Balance"
        Me.PanelJobWork.Controls.Add(Me.ToolStrip10)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton26)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton32)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton33)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton34)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton35)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton36)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton37)
        Me.PanelJobWork.Controls.Add(Me.SimpleButton38)
        Me.ToolStrip10.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton26.Location = New System.Drawing.Point(10, 40)
        Me.SimpleButton26.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton26.Text = "SimpleButton 26"
        Me.SimpleButton32.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton32.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton32.Text = "SimpleButton 32"
        Me.SimpleButton33.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton33.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton33.Text = "Supplier Payment"
        Me.SimpleButton34.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton34.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton34.Text = "SimpleButton 34"
        Me.SimpleButton35.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton35.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton35.Text = "SimpleButton 35"
        Me.SimpleButton36.Location = New System.Drawing.Point(10, 190)
        Me.SimpleButton36.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton36.Text = "SimpleButton 36"
        Me.SimpleButton37.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton37.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton37.Text = "SimpleButton 37"
        Me.SimpleButton38.Location = New System.Drawing.Point(10, 250)
        Me.SimpleButton38.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton38.Text = "SimpleButton 38"
        Me.PanelPayroll.Controls.Add(Me.ToolStrip12)
        Me.PanelPayroll.Controls.Add(Me.Label14)
        Me.PanelPayroll.Controls.Add(Me.Label2)
        Me.PanelPayroll.Controls.Add(Me.Label3)
        Me.PanelPayroll.Controls.Add(Me.GroupControl3)
        Me.PanelPayroll.Controls.Add(Me.PanelControl4)
        Me.ToolStrip12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Location = New System.Drawing.Point(10, 40)
        Me.Label14.Size = New System.Drawing.Size(200, 24)
        Me.Label14.Text = "Payroll Tasks"
        Me.Label2.Location = New System.Drawing.Point(10, 70)
        Me.Label2.Size = New System.Drawing.Size(200, 24)
        Me.Label2.Text = "Attendance"
        Me.Label3.Location = New System.Drawing.Point(10, 100)
        Me.Label3.Size = New System.Drawing.Size(200, 24)
        Me.Label3.Text = "Salary"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 130)
        Me.GroupControl3.Size = New System.Drawing.Size(260, 250)
        Me.GroupControl3.Text = "Payroll"
        Me.PanelControl4.Location = New System.Drawing.Point(10, 386)
        Me.PanelControl4.Size = New System.Drawing.Size(260, 220)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton39)
        Me.GroupControl3.Controls.Add(Me.SimpleButton40)
        Me.GroupControl3.Controls.Add(Me.SimpleButton41)
        Me.GroupControl3.Controls.Add(Me.SimpleButton42)
        Me.GroupControl3.Controls.Add(Me.SimpleButton47)
        Me.GroupControl3.Controls.Add(Me.SimpleButton48)
        Me.SimpleButton1.Location = New System.Drawing.Point(10, 40)
        Me.SimpleButton1.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton1.Text = "SimpleButton 1"
        Me.SimpleButton39.Location = New System.Drawing.Point(10, 70)
        Me.SimpleButton39.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton39.Text = "SimpleButton 39"
        Me.SimpleButton40.Location = New System.Drawing.Point(10, 100)
        Me.SimpleButton40.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton40.Text = "SimpleButton 40"
        Me.SimpleButton41.Location = New System.Drawing.Point(10, 130)
        Me.SimpleButton41.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton41.Text = "SimpleButton 41"
        Me.SimpleButton42.Location = New System.Drawing.Point(10, 160)
        Me.SimpleButton42.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton42.Text = "SimpleButton 42"
        Me.SimpleButton47.Location = New System.Drawing.Point(10, 190)
        Me.SimpleButton47.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton47.Text = "SimpleButton 47"
        Me.SimpleButton48.Location = New System.Drawing.Point(10, 220)
        Me.SimpleButton48.Size = New System.Drawing.Size(180, 24)
        Me.SimpleButton48.Text = "SimpleButton 48"
        Me.PanelControl4.Controls.Add(Me.PictureBox1)
        Me.PanelControl4.Controls.Add(Me.LinkLabel11)
        Me.PanelControl4.Controls.Add(Me.PictureBox2)
        Me.PanelControl4.Controls.Add(Me.LinkLabel32)
        Me.PanelControl4.Controls.Add(Me.PictureBox13)
        Me.PanelControl4.Controls.Add(Me.LinkLabel33)
        Me.PanelControl4.Controls.Add(Me.PictureBox27)
        Me.PanelControl4.Controls.Add(Me.LinkLabel34)
        Me.PanelControl4.Controls.Add(Me.PictureBox29)
        Me.PanelControl4.Controls.Add(Me.LinkLabel43)
        Me.PanelControl4.Controls.Add(Me.PictureBox37)
        Me.PanelControl4.Controls.Add(Me.LinkLabel57)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 40)
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel11.Location = New System.Drawing.Point(40, 40)
        Me.LinkLabel11.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel11.Text = "LinkLabel 11"
        Me.PictureBox2.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel32.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel32.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel32.Text = "LinkLabel 32"
        Me.PictureBox13.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox13.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel33.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel33.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel33.Text = "LinkLabel 33"
        Me.PictureBox27.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox27.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel34.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel34.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel34.Text = "LinkLabel 34"
        Me.PictureBox29.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox29.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel43.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel43.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel43.Text = "LinkLabel 43"
        Me.PictureBox37.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox37.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel57.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel57.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel57.Text = "LinkLabel 57"
        Me.PanelReports.Controls.Add(Me.Label15)
        Me.PanelReports.Controls.Add(Me.GroupControl4)
        Me.PanelReports.Controls.Add(Me.GroupControl5)
        Me.PanelReports.Controls.Add(Me.GroupControl6)
        Me.Label15.Location = New System.Drawing.Point(10, 40)
        Me.Label15.Size = New System.Drawing.Size(200, 24)
        Me.Label15.Text = "Reports"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 40)
        Me.GroupControl4.Size = New System.Drawing.Size(260, 280)
        Me.GroupControl4.Text = "Purchase Reports"
        Me.GroupControl5.Location = New System.Drawing.Point(280, 40)
        Me.GroupControl5.Size = New System.Drawing.Size(260, 310)
        Me.GroupControl5.Text = "Sales Reports"
        Me.GroupControl6.Location = New System.Drawing.Point(550, 40)
        Me.GroupControl6.Size = New System.Drawing.Size(260, 250)
        Me.GroupControl6.Text = "Stock Reports"
        Me.GroupControl4.Controls.Add(Me.ToolStrip3)
        Me.GroupControl4.Controls.Add(Me.PictureBox36)
        Me.GroupControl4.Controls.Add(Me.LinkLabel35)
        Me.GroupControl4.Controls.Add(Me.PictureBox45)
        Me.GroupControl4.Controls.Add(Me.LinkLabel41)
        Me.GroupControl4.Controls.Add(Me.PictureBox44)
        Me.GroupControl4.Controls.Add(Me.LinkLabel40)
        Me.GroupControl4.Controls.Add(Me.PictureBox43)
        Me.GroupControl4.Controls.Add(Me.LinkLabel39)
        Me.GroupControl4.Controls.Add(Me.PictureBox42)
        Me.GroupControl4.Controls.Add(Me.LinkLabel38)
        Me.GroupControl4.Controls.Add(Me.PictureBox41)
        Me.GroupControl4.Controls.Add(Me.LinkLabel37)
        Me.GroupControl4.Controls.Add(Me.PictureBox46)
        Me.GroupControl4.Controls.Add(Me.LinkLabel42)
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox36.Location = New System.Drawing.Point(10, 40)
        Me.PictureBox36.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel35.Location = New System.Drawing.Point(40, 40)
        Me.LinkLabel35.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel35.Text = "LinkLabel 35"
        Me.PictureBox45.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox45.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel41.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel41.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel41.Text = "LinkLabel 41"
        Me.PictureBox44.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox44.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel40.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel40.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel40.Text = "LinkLabel 40"
        Me.PictureBox43.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox43.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel39.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel39.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel39.Text = "LinkLabel 39"
        Me.PictureBox42.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox42.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel38.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel38.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel38.Text = "LinkLabel 38"
        Me.PictureBox41.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox41.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel37.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel37.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel37.Text = "LinkLabel 37"
        Me.PictureBox46.Location = New System.Drawing.Point(10, 220)
        Me.PictureBox46.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel42.Location = New System.Drawing.Point(40, 220)
        Me.LinkLabel42.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel42.Text = "LinkLabel 42"
        Me.GroupControl5.Controls.Add(Me.ToolStrip6)
        Me.GroupControl5.Controls.Add(Me.PictureBox59)
        Me.GroupControl5.Controls.Add(Me.LinkLabel55)
        Me.GroupControl5.Controls.Add(Me.PictureBox60)
        Me.GroupControl5.Controls.Add(Me.LinkLabel56)
        Me.GroupControl5.Controls.Add(Me.PictureBox53)
        Me.GroupControl5.Controls.Add(Me.LinkLabel49)
        Me.GroupControl5.Controls.Add(Me.PictureBox54)
        Me.GroupControl5.Controls.Add(Me.LinkLabel50)
        Me.GroupControl5.Controls.Add(Me.PictureBox55)
        Me.GroupControl5.Controls.Add(Me.LinkLabel51)
        Me.GroupControl5.Controls.Add(Me.PictureBox56)
        Me.GroupControl5.Controls.Add(Me.LinkLabel52)
        Me.GroupControl5.Controls.Add(Me.PictureBox57)
        Me.GroupControl5.Controls.Add(Me.LinkLabel53)
        Me.GroupControl5.Controls.Add(Me.PictureBox58)
        Me.GroupControl5.Controls.Add(Me.LinkLabel54)
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox59.Location = New System.Drawing.Point(10, 40)
        Me.PictureBox59.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel55.Location = New System.Drawing.Point(40, 40)
        Me.LinkLabel55.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel55.Text = "LinkLabel 55"
        Me.PictureBox60.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox60.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel56.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel56.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel56.Text = "LinkLabel 56"
        Me.PictureBox53.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox53.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel49.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel49.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel49.Text = "LinkLabel 49"
        Me.PictureBox54.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox54.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel50.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel50.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel50.Text = "LinkLabel 50"
        Me.PictureBox55.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox55.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel51.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel51.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel51.Text = "LinkLabel 51"
        Me.PictureBox56.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox56.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel52.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel52.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel52.Text = "LinkLabel 52"
        Me.PictureBox57.Location = New System.Drawing.Point(10, 220)
        Me.PictureBox57.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel53.Location = New System.Drawing.Point(40, 220)
        Me.LinkLabel53.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel53.Text = "LinkLabel 53"
        Me.PictureBox58.Location = New System.Drawing.Point(10, 250)
        Me.PictureBox58.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel54.Location = New System.Drawing.Point(40, 250)
        Me.LinkLabel54.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel54.Text = "LinkLabel 54"
        Me.GroupControl6.Controls.Add(Me.ToolStrip7)
        Me.GroupControl6.Controls.Add(Me.PictureBox40)
        Me.GroupControl6.Controls.Add(Me.LinkLabel36)
        Me.GroupControl6.Controls.Add(Me.PictureBox48)
        Me.GroupControl6.Controls.Add(Me.LinkLabel44)
        Me.GroupControl6.Controls.Add(Me.PictureBox49)
        Me.GroupControl6.Controls.Add(Me.LinkLabel45)
        Me.GroupControl6.Controls.Add(Me.PictureBox50)
        Me.GroupControl6.Controls.Add(Me.LinkLabel46)
        Me.GroupControl6.Controls.Add(Me.PictureBox51)
        Me.GroupControl6.Controls.Add(Me.LinkLabel47)
        Me.GroupControl6.Controls.Add(Me.PictureBox52)
        Me.GroupControl6.Controls.Add(Me.LinkLabel48)
        Me.ToolStrip7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox40.Location = New System.Drawing.Point(10, 40)
        Me.PictureBox40.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel36.Location = New System.Drawing.Point(40, 40)
        Me.LinkLabel36.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel36.Text = "LinkLabel 36"
        Me.PictureBox48.Location = New System.Drawing.Point(10, 70)
        Me.PictureBox48.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel44.Location = New System.Drawing.Point(40, 70)
        Me.LinkLabel44.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel44.Text = "LinkLabel 44"
        Me.PictureBox49.Location = New System.Drawing.Point(10, 100)
        Me.PictureBox49.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel45.Location = New System.Drawing.Point(40, 100)
        Me.LinkLabel45.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel45.Text = "LinkLabel 45"
        Me.PictureBox50.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox50.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel46.Location = New System.Drawing.Point(40, 130)
        Me.LinkLabel46.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel46.Text = "LinkLabel 46"
        Me.PictureBox51.Location = New System.Drawing.Point(10, 160)
        Me.PictureBox51.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel47.Location = New System.Drawing.Point(40, 160)
        Me.LinkLabel47.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel47.Text = "LinkLabel 47"
        Me.PictureBox52.Location = New System.Drawing.Point(10, 190)
        Me.PictureBox52.Size = New System.Drawing.Size(24, 24)
        Me.LinkLabel48.Location = New System.Drawing.Point(40, 190)
        Me.LinkLabel48.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel48.Text = "LinkLabel 48"
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.PanelComp.Name = "PanelComp"
        Me.Label1.Name = "Label1"
        Me.Label7.Name = "Label7"
        Me.TreeView1.Name = "TreeView1"
        Me.PanelAccounts.Name = "PanelAccounts"
        Me.PanelJobWork.Name = "PanelJobWork"
        Me.PanelCustomer.Name = "PanelCustomer"
        Me.PanelAuditor.Name = "PanelAuditor"
        Me.PanelPayroll.Name = "PanelPayroll"
        Me.PanelReports.Name = "PanelReports"
        Me.PanelSup.Name = "PanelSup"
        Me.PanelSide.Name = "PanelSide"
        Me.TreeView2.Name = "TreeView2"
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.Label8.Name = "Label8"
        Me.PictureBox3.Name = "PictureBox3"
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.PictureBox4.Name = "PictureBox4"
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.PictureBox5.Name = "PictureBox5"
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox7.Name = "PictureBox7"
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.Label9.Name = "Label9"
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.PictureBox9.Name = "PictureBox9"
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.PictureBox14.Name = "PictureBox14"
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.PictureBox11.Name = "PictureBox11"
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.PictureBox12.Name = "PictureBox12"
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.PictureBox10.Name = "PictureBox10"
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.PictureBox15.Name = "PictureBox15"
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.PictureBox16.Name = "PictureBox16"
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.PictureBox19.Name = "PictureBox19"
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.PictureBox17.Name = "PictureBox17"
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.PictureBox18.Name = "PictureBox18"
        Me.LinkLabel19.Name = "LinkLabel19"
        Me.LinkLabel20.Name = "LinkLabel20"
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox22.Name = "PictureBox22"
        Me.LinkLabel21.Name = "LinkLabel21"
        Me.PictureBox23.Name = "PictureBox23"
        Me.LinkLabel22.Name = "LinkLabel22"
        Me.PictureBox24.Name = "PictureBox24"
        Me.LinkLabel23.Name = "LinkLabel23"
        Me.PictureBox25.Name = "PictureBox25"
        Me.LinkLabel24.Name = "LinkLabel24"
        Me.PictureBox26.Name = "PictureBox26"
        Me.Label10.Name = "Label10"
        Me.PictureBox28.Name = "PictureBox28"
        Me.LinkLabel25.Name = "LinkLabel25"
        Me.GroupControl1.Name = "GroupControl1"
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.Panel1.Name = "Panel1"
        Me.GroupControl2.Name = "GroupControl2"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.LinkLabel26.Name = "LinkLabel26"
        Me.PictureBox30.Name = "PictureBox30"
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton24.Name = "SimpleButton24"
        Me.SimpleButton23.Name = "SimpleButton23"
        Me.SimpleButton22.Name = "SimpleButton22"
        Me.SimpleButton21.Name = "SimpleButton21"
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton18.Name = "SimpleButton18"
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.Label6.Name = "Label6"
        Me.SimpleButton31.Name = "SimpleButton31"
        Me.SimpleButton30.Name = "SimpleButton30"
        Me.SimpleButton29.Name = "SimpleButton29"
        Me.SimpleButton28.Name = "SimpleButton28"
        Me.SimpleButton27.Name = "SimpleButton27"
        Me.LinkLabel28.Name = "LinkLabel28"
        Me.PictureBox32.Name = "PictureBox32"
        Me.LinkLabel27.Name = "LinkLabel27"
        Me.PictureBox31.Name = "PictureBox31"
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.PictureBox34.Name = "PictureBox34"
        Me.LinkLabel29.Name = "LinkLabel29"
        Me.PictureBox33.Name = "PictureBox33"
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.PictureBox35.Name = "PictureBox35"
        Me.Label11.Name = "Label11"
        Me.SimpleButton26.Name = "SimpleButton26"
        Me.SimpleButton38.Name = "SimpleButton38"
        Me.SimpleButton37.Name = "SimpleButton37"
        Me.SimpleButton36.Name = "SimpleButton36"
        Me.SimpleButton35.Name = "SimpleButton35"
        Me.SimpleButton34.Name = "SimpleButton34"
        Me.SimpleButton33.Name = "SimpleButton33"
        Me.SimpleButton32.Name = "SimpleButton32"
        Me.Label14.Name = "Label14"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl5.Name = "GroupControl5"
        Me.SimpleButton43.Name = "SimpleButton43"
        Me.SimpleButton46.Name = "SimpleButton46"
        Me.SimpleButton45.Name = "SimpleButton45"
        Me.SimpleButton44.Name = "SimpleButton44"
        Me.Label16.Name = "Label16"
        Me.LinkLabel35.Name = "LinkLabel35"
        Me.PictureBox36.Name = "PictureBox36"
        Me.Label15.Name = "Label15"
        Me.LinkLabel41.Name = "LinkLabel41"
        Me.PictureBox45.Name = "PictureBox45"
        Me.LinkLabel40.Name = "LinkLabel40"
        Me.PictureBox44.Name = "PictureBox44"
        Me.LinkLabel39.Name = "LinkLabel39"
        Me.PictureBox43.Name = "PictureBox43"
        Me.LinkLabel38.Name = "LinkLabel38"
        Me.PictureBox42.Name = "PictureBox42"
        Me.LinkLabel37.Name = "LinkLabel37"
        Me.PictureBox41.Name = "PictureBox41"
        Me.LinkLabel42.Name = "LinkLabel42"
        Me.PictureBox46.Name = "PictureBox46"
        Me.LinkLabel55.Name = "LinkLabel55"
        Me.PictureBox59.Name = "PictureBox59"
        Me.LinkLabel56.Name = "LinkLabel56"
        Me.PictureBox60.Name = "PictureBox60"
        Me.LinkLabel49.Name = "LinkLabel49"
        Me.PictureBox53.Name = "PictureBox53"
        Me.LinkLabel50.Name = "LinkLabel50"
        Me.PictureBox54.Name = "PictureBox54"
        Me.LinkLabel51.Name = "LinkLabel51"
        Me.PictureBox55.Name = "PictureBox55"
        Me.LinkLabel52.Name = "LinkLabel52"
        Me.PictureBox56.Name = "PictureBox56"
        Me.LinkLabel53.Name = "LinkLabel53"
        Me.PictureBox57.Name = "PictureBox57"
        Me.LinkLabel54.Name = "LinkLabel54"
        Me.PictureBox58.Name = "PictureBox58"
        Me.LinkLabel36.Name = "LinkLabel36"
        Me.PictureBox40.Name = "PictureBox40"
        Me.LinkLabel44.Name = "LinkLabel44"
        Me.PictureBox48.Name = "PictureBox48"
        Me.LinkLabel45.Name = "LinkLabel45"
        Me.PictureBox49.Name = "PictureBox49"
        Me.LinkLabel46.Name = "LinkLabel46"
        Me.PictureBox50.Name = "PictureBox50"
        Me.LinkLabel47.Name = "LinkLabel47"
        Me.PictureBox51.Name = "PictureBox51"
        Me.LinkLabel48.Name = "LinkLabel48"
        Me.PictureBox52.Name = "PictureBox52"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton39.Name = "SimpleButton39"
        Me.SimpleButton40.Name = "SimpleButton40"
        Me.SimpleButton41.Name = "SimpleButton41"
        Me.SimpleButton42.Name = "SimpleButton42"
        Me.SimpleButton47.Name = "SimpleButton47"
        Me.SimpleButton48.Name = "SimpleButton48"
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.PictureBox1.Name = "PictureBox1"
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.PictureBox2.Name = "PictureBox2"
        Me.LinkLabel33.Name = "LinkLabel33"
        Me.PictureBox13.Name = "PictureBox13"
        Me.LinkLabel34.Name = "LinkLabel34"
        Me.PictureBox27.Name = "PictureBox27"
        Me.LinkLabel43.Name = "LinkLabel43"
        Me.PictureBox29.Name = "PictureBox29"
        Me.LinkLabel57.Name = "LinkLabel57"
        Me.PictureBox37.Name = "PictureBox37"
        Me.Label2.Name = "Label2"
        Me.Label3.Name = "Label3"
        Me.GroupControl3.Name = "GroupControl3"
        Me.PanelControl4.Name = "PanelControl4"
        Me.Label4.Name = "Label4"
        Me.PictureBox38.Name = "PictureBox38"
        Me.Label5.Name = "Label5"
        Me.DateEdit3.Name = "DateEdit3"
        Me.Panel1.Height = 110
        Me.PanelSide.Width = 180
        Me.PictureBox38.Location = New System.Drawing.Point(300, 40)
        Me.PictureBox38.Size = New System.Drawing.Size(480, 300)
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.NewStockItemToolStripMenuItem)
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabPage1.Text = "Home"
        Me.XtraTabPage2.Text = "Web"
        Me.SplitContainer1.Size = New System.Drawing.Size(1016, 630)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.SplitterDistance = 200
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 500
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(1240, 700)
        Me.Name = "Main"
        Me.Text = "easyaccounts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

#End Region

End Class
