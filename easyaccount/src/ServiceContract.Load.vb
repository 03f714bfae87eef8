' Prepares the service contract entry form and fills its month grid. LoadSettings clears the
' form's shared fields and points three table adapters at the configured connection string. It
' then either shows a voucher picker or fills in the next bill number, and limits the date pickers
' to the accounting period. It runs from the Load event, or from LoadFromDaybook, which also sets
' LoadFrom so Load does not repeat it. GenerateServiceMonthCols builds one grid column per month,
' and GenerateColData then fills those columns with the service marks stored for ServiceBillID.
Imports System.Data.SqlClient
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadSettings runs first and clears the bill fields, so DataReload must come after it. With
    ''' LoadFrom set, the Load handler only adjusts focus and does not call LoadSettings again.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom, VType)
    End Sub
    Private Sub LoadSettings()

        Me.Text = GeneralSetting.FText("Service Contract Entry")

        LoadSalesGridColsType()


        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' These fields are reset here because LoadSettings also runs after the form is rebuilt by
        ' ToolStripButton1, where old bill values would otherwise remain.
        LedgerID = 0
        CustomerID = 0
        SalesPrintFormat = "Report"
        SalesExID = 0
        IsPaid = False
        ItemMasterGridIDX = 0
        PriceGrp = ""
        ServiceBillID = 0
        ServiceLedgerID = 0
        TransID = 0
        TransRefNumber = 0
        DGVLoad = False
        CashLedgerId = 0
        CashLedgerName = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        DisType = "LESS"
        PStr = ""
        BankID = 0

        FindVouchers("Service")

        UseCustSupList = CompSetModule.CheckIfSupCustListTogether()
        LoadBankNames()

        ' When there is more than one voucher name, the user picks one before numbering, since
        ' NextOrderNo may filter by ComboBoxEdit11.Text. With zero or one name, the number is
        ' taken at once.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            GroupControl13.Location = New Point(125, 3)
            GroupControl13.Visible = True
            ComboBoxEdit11.Focus()
        Else
            GroupControl13.Visible = False
            TextEdit26.Text = NextOrderNo()
            TextEdit26.Focus()
        End If

        ' The bounds are passed as strings in CSDateFormat. All three date editors start at
        ' CSLastDate inside the period.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate
        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        ' Both range dates start equal, so DateDiff returns 0 and GenerateServiceMonthCols adds no
        ' month columns until the range is widened.
        DateEdit7.DateTime = Today
        DateEdit8.DateTime = Today

        ' This shows the month's service total for DateEdit1's date. DateEdit1_KeyDown
        ' recalculates it when the date is confirmed.
        LabelControl25.Text = Format(CurBalance.TotalServiceOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' This is only a warning. The form still loads without the service ledger.
        If IsServiceLedgerFound() = False Then
            MsgBox("SERVICE ACCOUNT Ledger Not Found..! Please Create NEW SERVICE ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

    End Sub

    Private Sub GenerateServiceMonthCols()

        Dim GCalcFDt As Date
        Dim NumOfMonths, i As Integer

        With DataGridView4

            .Columns.Clear()
            .Columns.Add("SlNoCol11", "SlNo")
            .Columns("SlNoCol11").Width = 40
            .Columns.Add("ItemNameCol11", "Item Name")
            .Columns("ItemNameCol11").Width = 180
            .Columns.Add("ItemIDCol11", "ItemID")
            .Columns("ItemIDCol11").Width = 0
            .Columns("itemidcol11").Visible = False

            GCalcFDt = DateEdit7.DateTime
            ' DateDiff counts crossed month boundaries, so the end month is excluded. From 15 Jan
            ' to 10 Apr gives 3, which makes columns Jan, Feb and Mar named _1 to _3, at grid
            ' indexes 3 to 5.
            NumOfMonths = DateDiff(DateInterval.Month, DateEdit7.DateTime, DateEdit8.DateTime)

            For i = 1 To NumOfMonths
                .Columns.Add("_" & i, Format(GCalcFDt, "MMM-yy"))
                .Columns("_" & i).Width = 55
                GCalcFDt = DateAdd(DateInterval.Month, 1, GCalcFDt)
            Next

        End With

    End Sub
    Private Sub GenerateColData()

        Dim MSs As String
        Dim CN As SqlConnection
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        ' Rows are rebuilt from DataGridView1, so row i here matches row i there. The zero-based i
        ' is also the slno searched in sercontractmonths.
        With DataGridView4
            .Rows.Clear()
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1
                .Rows.Add()
                .Item(0, i).Value = i + 1
                .Item(1, i).Value = DataGridView1.Item("itemnamecol", i).Value
                .Item(2, i).Value = DataGridView1.Item("itemidcol", i).Value
                ' Each row opens its own connection. The reader closes it through CloseConnection,
                ' and the Finally block disposes it even when the query fails.
                MSs = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                CN = New SqlConnection(MSs)
                Try
                    CN.Open()
                    cmd = New SqlCommand("SELECT sertype, colno FROM sercontractmonths WHERE slno=@slno and servicebillid =@servicebillid and compid=@compid ORDER BY slno, colno", CN)
                    cmd.Parameters.AddWithValue("@slno", i)
                    cmd.Parameters.AddWithValue("@servicebillid", ServiceBillID)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If dr.HasRows Then
                        While dr.Read
                            ' The stored colno is used directly as the grid column index. It only
                            ' lines up when the columns match the layout built by
                            ' GenerateServiceMonthCols, where index 3 is the first month.
                            .Item(CInt(dr("colno")), i).Value = dr("sertype")
                        End While
                    End If
                Finally
                    If CN IsNot Nothing Then DirectCast(CN, IDisposable).Dispose()
                End Try
            Next
        End With

    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes it blink while the timer runs.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub ServiceContract_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ServiceContract_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadFrom is True only when LoadFromDaybook has already loaded the settings and a bill.
        ' In that case, the number box is locked and focus goes to the date.
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
            DateEdit1.Focus()
            TextEdit26.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This rebuilds the form in place. It disposes every control, runs InitializeComponent and
    ''' LoadSettings again, then refreshes ledger balances and calls the GeneralSetting release
    ''' routines.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so index 0 always holds the next one and
        ' the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
        CurBalance.GetAllLedgerBalanceUpdated()
        GeneralSetting.ReleaseSalesDC()
        GeneralSetting.ReleaseSalesBills()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindContractToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindContractToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The result is the highest ServiceBillRefno plus one, within the company and year, and also
    ''' the voucher name unless single numbering is on. For example, a highest value of 41 gives 42,
    ''' and no rows gives 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer

        Dim MSs As String

        MSs = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using CN As SqlConnection = New SqlConnection(MSs)
            CN.Open()
            Dim dr As SqlDataReader
            Dim MS As String = ""
            Dim cmd As SqlCommand
            If IsSingleNumberSystem() = False Then
                MS = "SELECT ServiceBillRefno FROM SerContractMain WHERE ServiceVName =@vname and CompID =@compid and year=@year ORDER BY ServiceBillRefno DESC"
            Else
                MS = "SELECT ServiceBillRefno FROM SerContractMain WHERE CompID =@compid and year=@year ORDER BY ServiceBillRefno DESC"
            End If
            cmd = New SqlCommand(MS, CN)
            ' @vname is always added, even though the single-number query does not use it. Nothing
            ' else in the query text depends on it.
            cmd.Parameters.AddWithValue("@vname", If(ComboBoxEdit11.Text, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            dr = cmd.ExecuteReader()
            If dr.HasRows = True Then
                dr.Read()
                ' The Return inside Using still disposes the connection before leaving.
                Return dr.Item("ServiceBillRefno") + 1
            End If
        End Using
        Return 1

    End Function
    ''' <summary>
    ''' This reads the compmast flag for MyCompanyID. If no row is found, the function keeps its
    ''' default value of False.
    ''' </summary>
    Private Function IsSingleNumberSystem() As Boolean
        Dim MSs As String
        MSs = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using CN As SqlConnection = New SqlConnection(MSs)
            CN.Open()
            Dim dr As SqlDataReader
            Dim cmd As SqlCommand = New SqlCommand("SELECT singlenumbersystem FROM compmast WHERE compid=@compid", CN)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    IsSingleNumberSystem = dr("singlenumbersystem")
                End If
            End With
        End Using
    End Function
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        ' If the whole date text is selected, the selection is cleared so typing does not
        ' overwrite it all.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter or Tab moves focus on and refreshes the monthly service total for the chosen date.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            LabelControl25.Text = Format(CurBalance.TotalServiceOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If

    End Sub

End Class
