' Sets up the sales return entry form and loads the company settings it needs. LoadSettings is the
' shared setup step. The Load event runs it when the form opens normally, LoadFromDaybook runs it
' before reloading an existing entry, and ToolStripButton1 runs it after rebuilding the form. The
' LoadFrom flag tells SalesReturn_Load which of these paths it is on. Company options come from
' compmast through small single-row queries. The party lookup fills its grid when TextEdit2 gains
' focus.
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.DataRow
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Windows.Forms.DataGridView
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports easyaccount.CustomerInformation
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports EasyaccountDAL.easyaccountDB
Imports EasyaccountBL


Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadSettings runs before DataReload so the state is reset and the adapters are connected
    ''' before the entry is loaded. Setting LoadFrom makes a later Load event take the branch that
    ''' skips LoadSettings, so the reloaded data is not wiped.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom)
    End Sub

    Private Sub LoadSettings()

        Me.Text = GeneralSetting.FText("Sales Return Entry")

        LoadSalesGridColsType()

        FindVouchers("Sales Return")

        ' All six adapters read the same configuration key, so every query goes to the database
        ' named in the application's settings.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesBillDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesBillMain.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' ComboBoxEdit11 can be changed only when it holds two or more items; with zero or one
        ' item it stays disabled.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If

        ' Resets the per-entry state. ToolStripButton1 depends on this after rebuilding the form,
        ' so any new field holding entry data should also be reset here.
        LedgerID = 0
        PStr = ""

        CustomerID = 0
        ItemMasterGridIDX = 0
        CustDisPer = 0
        PriceGrp = ""
        SalesReturnID = 0
        SalesREturnLedgerID = 0

        TransID = 0
        TransRefNumber = 0
        DataLoad = False
        CashLedgerID = 0
        CashLedgerName = ""
        DisType = "LESS"
        modkey = 1
        ' These three helpers each open their own connection and read compmast for the current
        ' company. IsSalesDescFromPurchase also sets SalesPrintFormat as a side effect.
        ShowPreviousYrBill = ShowLastYear()

        UsePurItemDesc = IsPurDescFound()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        UseCustSupList = CompSetModule.CheckIfSupCustListTogether()

        ' Label3 shows the reference number the next saved return would take.
        Me.Label3.Text = NextOrderNo()

        ' Each date picker is limited to CSFromDate through CSToDate and starts at CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate

        Me.DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit4.DateTime = CSLastDate

        Me.DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit5.DateTime = CSLastDate
        ' The month total depends on DateEdit1's date, so DateEdit1_KeyDown recalculates it after
        ' the date is edited.
        Me.LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(Me.DateEdit1.DateTime), CSGenDecNos)

        ' The missing ledger only triggers a warning; loading carries on.
        If LedgerModule.IsSalesReturnLedgerFound() = False Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create NEW SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

        Me.DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Returns False when compmast has no row for the company, and in that case SalesPrintFormat
    ''' keeps its previous value.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean

        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(ConnectionString)
            conn.Open()

            Dim pcmd As New SqlCommand("SELECT salesdescfrpurchase, PrintFormat FROM compmast WHERE compid=@compid", conn)
            pcmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection closes the connection together with the reader; the Using block also
            ' closes it on exit.
            Dim MyReader = pcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()

                    IsSalesDescFromPurchase = CBool(MyReader("salesdescfrpurchase"))
                    SalesPrintFormat = MyReader("printformat")


                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' Returns False when no compmast row matches the company.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean

        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(ConnectionString)
            conn.Open()

            Dim pcmd As New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", conn)
            pcmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim MyReader = pcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()
                    IsPurDescFound = CBool(MyReader("puritemdescription"))
                End If
            End With
        End Using


    End Function

    ''' <summary>
    ''' Each tick flips the status label's visibility, making it blink at Timer1's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SalesReturn_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()


        MemoryManagement.FlushMemory()


    End Sub

    ''' <summary>
    ''' The column value is converted implicitly to Boolean; when no row matches, the function
    ''' returns False.
    ''' </summary>
    Private Function ShowLastYear() As Boolean
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(ConnectionString)
            conn.Open()

            Dim pcmd As New SqlCommand("SELECT showpreyrunpaidrecd FROM compmast WHERE compid=@compid", conn)
            pcmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim MyReader = pcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()

                    ShowLastYear = MyReader("showpreyrunpaidrecd")

                End If
            End With
        End Using
    End Function

    Private Sub SalesReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadFrom is True only after LoadFromDaybook has already initialised and reloaded the
        ' form.
        If LoadFrom = False Then
            LoadSettings()


        Else
            ' In daybook mode the lookup controls are hidden and current cells are cleared, so no
            ' grid row appears selected.
            TextEdit11.Visible = False
            ComboBoxEdit6.Visible = False
            DGVBills.CurrentCell = Nothing
            DataGridView2.CurrentCell = Nothing
            DGVSalesBillMain.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form for a blank entry. Disposing a control removes it from Controls, so index
    ''' 0 always points to the next remaining control until the loop ends. The form is then
    ''' recreated and LoadSettings runs again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Delegates to ToolStripButton2 so the menu item and the toolbar button share one handler.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()

    End Sub

    ''' <summary>
    ''' Delegates to ToolStripButton4 for the same reason.
    ''' </summary>
    Private Sub ViewSalesReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSalesReturnToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()


        MemoryManagement.FlushMemory()


    End Sub

    ''' <summary>
    ''' Reads the highest SalesReturnrefno for the company and year, sorted descending, and adds
    ''' one. For example, if the highest is 57 the result is 58; with no rows it is 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim TSQL As String
        NextOrderNo = 0
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(ConnectionString)
            conn.Open()



            TSQL = "SELECT SalesReturnrefno FROM SalesReturnmain WHERE CompID =@compid and  year=@year ORDER BY SalesReturnrefno DESC"
            Dim pcmd As New SqlCommand(TSQL, conn)
            pcmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, which matches only rows whose year
            ' is empty.
            pcmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))

            Dim MyReader = pcmd.ExecuteReader
            If MyReader.HasRows Then
                MyReader.Read()
                NextOrderNo = MyReader("SalesReturnrefno") + 1
            Else
                NextOrderNo = 1
            End If
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole text is selected, the selection is cleared so the date is not replaced by
        ' the next keystroke.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()
            Me.LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(Me.DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        ' Both branches query "Customer" plus a second party type: "Contractor" normally, or
        ' "Supplier" when the company lists customers and suppliers together. Empty text lists
        ' every party of those types; otherwise the typed text filters by name. Errors are shown
        ' in a message box and the grid stays visible.
        If UseCustSupList = False Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

End Class
