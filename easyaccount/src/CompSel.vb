' Lists the companies in the accounting database and makes the picked one the current company for
' the whole program. Picking a row by double-click, Enter or Tab runs LoadExistingCompany, then
' LoadCompany, which in turn runs YearSettings. Each of these fills shared globals, writes the
' choice to the registry, updates controls on Main and disposes this form. The IsVisible field is
' shared by the list query and the settings query, and clicking the panel flips it. Rebuild and
' refresh handlers recreate every control and reload the list.
Imports easyaccount
Imports System.Data.SqlClient
Imports System.IO
Imports evtalix.easyGen
Imports evtalix.easydll32._32bit

Namespace Global.easyaccount
Partial Public Class CompSel
    ''' <summary>
    ''' When True, both the list query and the settings query drop the isvisible='True' filter, so
    ''' hidden companies are shown and can be loaded. It starts False, and PanelControl1 flips it.
    ''' </summary>
    Dim IsVisible As Boolean = False


#Region "Process Dialog Key"
#End Region

    ''' <summary>
    ''' Swallows Tab by handing Keys.None to the base class. Escape only closes the form once a
    ''' company has been loaded (MyCompanyID &gt; 0), so on first start the user has to pick a
    ''' company.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            If MyCompanyID > 0 Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#Region "Load Company"
#End Region

    ''' <summary>
    ''' Follows the same steps as the grid's DoubleClick and KeyDown handlers: take the row, load
    ''' its settings, then point Main's browser at the vendor page for that company.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadExistingCompany()
        LoadCompany()
        ' The browser page is skipped on the one machine named here.
        If My.Computer.Name <> "DEVBOX01" Then
            Dim compname As String = ""
            Dim place As String = ""
            ' In demo mode the name sent comes from the temporary name and place in genoptions,
            ' joined with "-". For example, "Alpha Traders" and "Town" escape to
            ' "Alpha%20Traders-Town".
            If IsDemo Then
                Dim conString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using VcwCon As New System.Data.SqlClient.SqlConnection(conString)
                    VcwCon.Open()
                    Dim command As SqlCommand
                    command = New SqlCommand("SELECT tempcompname, tempcompplace FROM genoptions", VcwCon)
                    Dim VcwReader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                    With VcwReader
                        If .HasRows Then
                            .Read()
                            compname = VcwReader("tempcompname")
                            place = VcwReader("tempcompplace")
                        End If
                    End With
                End Using
                Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(compname & "-" & place))
            Else
                Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(If(MyCompanyName, "")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the globals. Column 0 is the hidden CompID, 1 is the
    ''' company name and 2 is the "Accounting Year" text built by CompListLoad. The values are also
    ''' saved under the current user's registry key. If the grid is empty, nothing changes, and
    ''' LoadCompany then works with whatever MyCompanyID and MyCompanyName already hold.
    ''' </summary>
    Private Sub LoadExistingCompany()
        With CompmastDataGridView
            If .Rows.Count > 0 Then
                MyCompanyID = .Item(0, .CurrentRow.Index).Value
                MyCompanyName = .Item(1, .CurrentRow.Index).Value
                CurAcYear = .Item(2, .CurrentRow.Index).Value
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\evtalixs\evtalixs", "mycompanyname", MyCompanyName)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\evtalixs\evtalixs", "mycompanyid", CStr(MyCompanyID))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\evtalixs\evtalixs", "curacyear", CurAcYear)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the compmast row that matches both the id and the name and copies its settings into
    ''' the shared CS* and Use* globals. It only calls YearSettings when a row is found. Whether or
    ''' not a row is found, it then refreshes Main's period label and disposes this form.
    ''' </summary>
    Private Sub LoadCompany()
        Dim tmpConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using VcwCon As New System.Data.SqlClient.SqlConnection(tmpConStr)
            VcwCon.Open()
            Dim dtRdr As SqlDataReader
            Dim Sql As String = ""
            Dim sqlCmd As SqlCommand
            ' Keeps this filter in line with CompListLoad. A hidden company listed while IsVisible
            ' is True would otherwise find no row here.
            If IsVisible Then
                Sql = "SELECT * FROM compmast WHERE active='True' and compid=@compid and compname=@compname"
            Else
                Sql = "SELECT * FROM compmast WHERE isvisible='True' and active='True' and compid=@compid and compname=@compname"
            End If
            sqlCmd = New SqlCommand(Sql, VcwCon)
            sqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A Nothing name is sent as an empty string so the parameter always has a value.
            sqlCmd.Parameters.AddWithValue("@compname", If(MyCompanyName, ""))
            dtRdr = sqlCmd.ExecuteReader()
            Using dtRdr
                If dtRdr.HasRows Then
                    dtRdr.Read()
                    With dtRdr
                        CSGenCurName = .Item("currencyname")
                        CSGenCurSymbol = .Item("currencysymbol")
                        CSGenDecSymbol = .Item("decsymbol")
                        CSDateFormat = .Item("dateformat")
                        ' The number format is fixed here rather than read from the row.
                        CSGenDecNos = "##,##,##,##,##0.00"
                        CSACUseInExforPL = .Item("inexorpl")
                        CSACUseDrCr = .Item("usedrcr")
                        UseCrDrInEntries = .Item("usecrdrentry")
                        ShowBalOnEntryDate = .Item("showledbalonentrydate")
                        ShowLedgerMonthlyView = .Item("ledgermonthlyview")
                        UseItemDescription = .Item("showitemdescription")
                        ISSalesReturnAllItems = .Item("issrallitems")
                        CSInvPurAlert = .Item("puralert")
                        CSInvPrintCashBill = .Item("printcashbillimm")
                        CSInvUseDealerOpt = .Item("dealeropt")
                        CSInvUseMultiGodown = .Item("multigodown")
                        ' Main only shows the godown master menu when multi-godown is on for this
                        ' company.
                        If CSInvUseMultiGodown Then
                            Main.GodownMasterToolStripMenuItem.Visible = True
                        Else
                            Main.GodownMasterToolStripMenuItem.Visible = False
                        End If
                        CSInvUsePOStoCASHBILL = .Item("usepostocash")
                        CSInvSalesPriceUpdate = .Item("updatesalesprice")
                        CSInvPurPriceUpdate = .Item("updatepurprice")
                        CSUseDiffSalesCompany = .Item("usediffsalescompany")
                        CSTaxEnableVATCST = .Item("enablevat")
                        CSTaxEnableST = .Item("enablest")
                        CSTaxEnableTDS = .Item("enabletds")
                        CSTaxEnableTCS = .Item("enabletcs")
                        CSTaxEnableExcise = .Item("enableexcise")
                        CSTaxEnableFBT = .Item("enablefbt")
                        CSUseItemFilter = .Item("useitemfilter")
                        CSShowPreYearEntries = .Item("showpreyrunpaidrecd")
                        UsePurchaseTax = .Item("usepurtax")
                        UseSalesTax = .Item("usesalestax")
                        If .Item("usepartydiscount") = True Then
                            UsePartyDisPer = True
                        Else
                            UsePartyDisPer = False
                        End If

                        ' Sets the ledger labels for the whole program: "Dr"/"Cr" when the company
                        ' uses debit/credit wording, otherwise "To"/"By".
                        If CSACUseDrCr Then
                            DrTo = "Dr"
                            CrBy = "Cr"
                        Else
                            DrTo = "To"
                            CrBy = "By"
                        End If
                        ' Needs to run after CSDateFormat is set above, because YearSettings
                        ' formats every year date with it.
                        YearSettings()
                    End With
                End If
            End Using
        End Using
        Main.Panel1.Refresh()
        Main.Label7.Text = "Current Period : " & CompSetModule.CurAcYear
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the finyear row for MyCompanyID and CurAcYear. From it, it sets the start, end and
    ''' last-entry dates as text in CSDateFormat. It then limits both of Main's date editors to that
    ''' range, puts them at the first and last day, and starts Main's background worker with
    ''' argument 1. If no row matches, none of this happens and the earlier values remain.
    ''' </summary>
    Private Sub YearSettings()
        Dim rscldr As SqlDataReader
        Dim blcode As Byte = 0
        Dim tmpConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using VcwCon As New SqlConnection(tmpConStr)
        VcwCon.Open()
        Dim cmd As SqlCommand
        ' The Using block closes this connection, and with it the reader, when the method
        ' returns.
        cmd = New SqlCommand("SELECT * FROM finyear WHERE compid=@compid and year=@year", VcwCon)
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        ' CurAcYear is the "Accounting Year" text taken from the grid, and it is then replaced by
        ' the year stored in the row.
        cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
        rscldr = cmd.ExecuteReader
        If rscldr.HasRows Then
            rscldr.Read()
            CSFromYear = rscldr("yearstartfrom")
            CSToYear = rscldr("yearendto")
            CurAcYear = rscldr("year")
            CSFromDate = Format(CDate(rscldr("yearstartfrom")), CSDateFormat)
            CSToDate = Format(CDate(rscldr("yearendto")), CSDateFormat)
            CSLastDate = Format(CDate(rscldr("lastentrydate")), CSDateFormat)
            Main.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
            Main.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
            Main.DateEdit1.DateTime = CSFromDate
            Main.DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
            Main.DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
            Main.DateEdit2.DateTime = CSToDate
            ' RunWorkerAsync throws if BackgroundWorker1 is still busy from an earlier company
            ' load, so the chart then waits for it.
            If Main.BackgroundWorker1.IsBusy Then Main.ChartPending = True Else Main.BackgroundWorker1.RunWorkerAsync(1)
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Also resets IsVisible, so hidden companies are filtered out again. It then shows the
    ''' connection's database name and reloads the list.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Rebuilds every control from scratch. Components and controls are disposed, the controls
        ' are cleared and InitializeComponent runs again, so the WithEvents fields point to the new
        ' controls and the Handles clauses follow them.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        IsVisible = False
        Dim tmpConStr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using VcwCon As New SqlConnection(tmpConStr)
            VcwCon.Open()
            ButtonEdit1.Text = VcwCon.Database
        End Using
        ' Both branches load the list. Only the visibility of Main's New Company menu depends on
        ' demo mode.
        If Not IsDemo Then
            Main.NewCompanyToolStripMenuItem.Visible = True
            CompListLoad()
        Else
            Main.NewCompanyToolStripMenuItem.Visible = False
            CompListLoad()
        End If
    End Sub

    ''' <summary>
    ''' With no company loaded yet, End stops the whole application, since there is no company to
    ''' return to. Otherwise only this form closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If MyCompanyID = 0 Then
            End
        Else
            Me.Dispose()
            FlushMemory()
        End If
    End Sub

#Region "Company Load"
#End Region

    ''' <summary>
    ''' Binds the grid to one row per company and financial year pair, newest year first, leaving
    ''' out sample companies. The "Accounting Year" column joins the start and end years: a year
    ''' from 1 Apr 2023 to 31 Mar 2024 shows as "2023-2024". Declared without a type, it returns
    ''' Object and always gives Nothing.
    ''' </summary>
    Private Function CompListLoad()
        With CompmastDataGridView
            .AutoGenerateColumns = True
            If IsVisible Then
                CompmastBindingSource.DataSource = GetData("SELECT compmast.CompID, compmast.compname AS 'Company Name', CONVERT(varchar(4), YEAR(FinYear.YearStartFrom), 103) + '-' + CONVERT(varchar(4), YEAR(FinYear.YearEndTo), 103) AS 'Accounting Year' FROM compmast INNER JOIN FinYear ON compmast.CompID = FinYear.CompID WHERE active='True' and compmast.IsSample = 'False' order by finyear.year DESC")
            Else
                CompmastBindingSource.DataSource = GetData("SELECT compmast.CompID, compmast.compname AS 'Company Name', CONVERT(varchar(4), YEAR(FinYear.YearStartFrom), 103) + '-' + CONVERT(varchar(4), YEAR(FinYear.YearEndTo), 103) AS 'Accounting Year' FROM compmast INNER JOIN FinYear ON compmast.CompID = FinYear.CompID WHERE isvisible='True' and active='True' and compmast.IsSample = 'False' order by finyear.year DESC")
            End If
            .DataSource = CompmastBindingSource
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .BorderStyle = BorderStyle.Fixed3D
            ' CompID stays in the grid as column 0 but is hidden, because LoadExistingCompany
            ' reads it by index.
            .Columns(0).Visible = False
            .Columns(1).Width = 350
            .Columns(1).Name = "CompanyName"
            .Columns(2).Width = 150
        End With
        ' Focus goes to the grid only when it has rows, so Enter or Tab there can pick the current
        ' row at once.
        If CompmastDataGridView.RowCount > 0 Then
            CompmastDataGridView.Focus()
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills a new table from the given SQL. Fill opens the connection itself and closes it again
    ''' because the connection starts closed. The invariant locale makes later sorting and
    ''' formatting of the table independent of the user's culture.
    ''' </summary>
    Private Shared Function GetData(ByVal sqlText As String) As DataTable
        Dim tmpConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim VcwCon As New SqlConnection(tmpConStr)
        Dim command As SqlCommand = New SqlCommand(sqlText, VcwCon)
        Dim adapter As SqlDataAdapter = New SqlDataAdapter
        adapter.SelectCommand = command
        Dim postab As DataTable = New DataTable
        postab.Locale = System.Globalization.CultureInfo.InvariantCulture
        adapter.Fill(postab)
        Return postab

    End Function

    ''' <summary>
    ''' Same rule as ToolStripButton2: End the program if no company is loaded, otherwise close only
    ''' this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If MyCompanyID = 0 Then
            End
        Else
            Me.Dispose()
            FlushMemory()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the controls like ToolStripButton1 does, but keeps the current IsVisible value and
    ''' does not refill the database name box.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        If Not IsDemo Then
            Main.NewCompanyToolStripMenuItem.Visible = True
            CompListLoad()
        Else
            Main.NewCompanyToolStripMenuItem.Visible = False
            CompListLoad()
        End If
    End Sub

    ''' <summary>
    ''' Same exit rule as the other close actions.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MyCompanyID = 0 Then
            End
        Else
            Me.Dispose()
            FlushMemory()
        End If
    End Sub

    ''' <summary>
    ''' Closing the form in any way disposes it and calls FlushMemory.
    ''' </summary>
    Private Sub CompSel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Puts the database name from the configured connection string into ButtonEdit1, then fills
    ''' the list.
    ''' </summary>
    Private Sub CompSel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim tmpConStr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using VcwCon As New SqlConnection(tmpConStr)
            VcwCon.Open()
            ButtonEdit1.Text = VcwCon.Database
        End Using
        If Not IsDemo Then
            Main.NewCompanyToolStripMenuItem.Visible = True
            CompListLoad()
        Else
            Main.NewCompanyToolStripMenuItem.Visible = False
            CompListLoad()
        End If
    End Sub

    ''' <summary>
    ''' Guarded by RowCount, so a double-click on an empty grid does nothing.
    ''' </summary>
    Private Sub CompmastDataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompmastDataGridView.DoubleClick
        With CompmastDataGridView
            If .RowCount > 0 Then
                LoadExistingCompany()
                LoadCompany()
                ' The same browser step as SimpleButton1_Click, including the skip on the named
                ' machine and the demo-mode name.
                If My.Computer.Name <> "DEVBOX01" Then
                    Dim compname As String = ""
                    Dim place As String = ""
                    If IsDemo Then
                        Dim conString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                        Using VcwCon As New System.Data.SqlClient.SqlConnection(conString)
                            VcwCon.Open()
                            Dim command As SqlCommand
                            command = New SqlCommand("SELECT tempcompname, tempcompplace FROM genoptions", VcwCon)
                            Dim VcwReader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                            With VcwReader
                                If .HasRows Then
                                    .Read()
                                    compname = VcwReader("tempcompname")
                                    place = VcwReader("tempcompplace")
                                End If
                            End With
                        End Using
                        Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(compname & "-" & place))
                    Else
                        Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(If(MyCompanyName, "")))
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub CompmastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CompmastDataGridView.KeyDown
        ' Marking the key handled stops the grid's own Enter/Tab handling, so the selected row is
        ' not moved away while it is loaded. This path has no row check; LoadExistingCompany
        ' guards the empty case itself.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            LoadExistingCompany()
            LoadCompany()
            If My.Computer.Name <> "DEVBOX01" Then
                Dim compname As String = ""
                Dim place As String = ""
                If IsDemo Then
                    Dim conString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using VcwCon As New System.Data.SqlClient.SqlConnection(conString)
                        VcwCon.Open()
                        Dim command As SqlCommand
                        command = New SqlCommand("SELECT tempcompname, tempcompplace FROM genoptions", VcwCon)
                        Dim VcwReader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                        With VcwReader
                            If .HasRows Then
                                .Read()
                                compname = VcwReader("tempcompname")
                                place = VcwReader("tempcompplace")
                            End If
                        End With
                    End Using
                    Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(compname & "-" & place))
                Else
                    Main.WebBrowser1.Navigate("http://www.vendor.example/softview.html?compname=" & Uri.EscapeDataString(If(MyCompanyName, "")))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the file dialog at the current text. The dialog's result is not checked; only an
    ''' empty FileName shows the prompt, and any other name is copied into the box.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit1.Text
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            ButtonEdit1.Text = OpenFileDialog1.FileName
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Please Select COMPANY DATABASE FILE NAME..!!", "FILE NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each click switches between listing only visible companies and listing hidden ones too, then
    ''' reloads the grid.
    ''' </summary>
    Private Sub PanelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl1.Click
        If Not IsVisible Then
            IsVisible = True
            CompListLoad()
        Else
            IsVisible = False
            CompListLoad()
        End If
    End Sub

    Private Sub CompmastDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CompmastDataGridView.CellContentClick

    End Sub
End Class
End Namespace
