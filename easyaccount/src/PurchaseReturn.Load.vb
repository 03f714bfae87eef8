' Sets up the purchase return entry form, either fresh from its Load event or when it is opened
' from a daybook to show an existing entry. LoadSettings points each table adapter at the
' configured connection string and refreshes ledger balances. It then resets the form's working
' fields, takes the next return number and limits the date pickers to the accounting period.
' LoadFromDaybook sets LoadFrom before the form loads, so the Load handler skips LoadSettings and
' only hides the search controls and clears grid selection. The database lookups here are scoped
' by MyCompanyID, and the return-number and party lookups also by CurAcYear.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Configuration

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run before the form is shown, so that Load sees LoadFrom as True and does not run
    ''' LoadSettings a second time over the reloaded entry.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom)
    End Sub
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Purchase Return Entry")
        LoadPurGridColsType()
        ' Adapter connections are replaced at runtime with the app-settings string, so every
        ' adapter below queries the same database as the direct SqlConnection lookups.
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPurBillDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPurBillMain.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPurBillAllDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        CurBalance.GetAllLedgerBalanceUpdated()
        FindVouchers("Purchase Return")

        LoadLedgers()


        UseCustSupList = CheckIfSupCustListTogether()
        ' The selector is enabled only when it offers at least two items; with one or none there
        ' is nothing to choose.
        If Me.ComboBoxEdit12.Properties.Items.Count > 1 Then
            Me.ComboBoxEdit12.Enabled = True
        Else
            Me.ComboBoxEdit12.Enabled = False
        End If
        ' Clears supplier, ledger, transaction and cash fields so that a rebuilt form starts with
        ' no party or transaction selected.
        SupDisPer = 0D
        modkey = 1
        LedgerID = 0
        SupplierID = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        PurchaseReturnID = 0
        PurChaseLedgerID = 0
        DisType = "LESS"
        TransID = 0
        TransRefNumber = 0
        CashLedgerID = 0
        CashLedgerName = ""
        DGVLoad = False
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        ' The number is computed once here, from the highest saved number at load time.
        PurReturnNumber = NextOrderNo()
        Me.Label3.Text = PurReturnNumber
        ' Each date picker is bounded to the period from CSFromDate to CSToDate and defaults to
        ' CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate
        Me.DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit3.DateTime = CSLastDate
        Me.DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit4.DateTime = CSLastDate
        Me.DateEdit1.Focus()
        ' Shows the month's purchase return total for the default date; DateEdit1_KeyDown
        ' refreshes it when the date is confirmed.
        Me.LabelControl17.Text = Format(CurBalance.TotalPurchaseReturnOfMonth(DateEdit1.DateTime), CSGenDecNos)
        ' Only warns; loading continues without the purchase return ledger.
        If IsPurchaseReturnLedgerFound() = False Then
            MsgBox("PURCHASE RETURN Ledger Not Found..! Please Create NEW PURCHASE RETURN LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flips visibility on every tick, so the status label blinks at the timer's interval.
        If Me.ToolStripStatusLabel1.Visible = False Then Me.ToolStripStatusLabel1.Visible = True Else Me.ToolStripStatusLabel1.Visible = False
    End Sub

    ''' <summary>
    ''' Returns False when compmast has no row for the company. Also sets ShowPreviousYrBill from
    ''' the same row as a side effect.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim MyConnectionString As String, CustFromSup As Boolean
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)

            MyConnection.Open()

            Dim MyCommand As New SqlCommand("SELECT salesdescfrpurchase,showpreyrunpaidrecd, printformat FROM compmast WHERE compid=@compid", MyConnection)
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Dr As SqlDataReader
            ' CloseConnection closes the connection when the reader closes; the Using block
            ' disposes it in any case.
            Dr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With Dr
                If .HasRows Then
                    .Read()
                    CustFromSup = .Item("salesdescfrpurchase")
                    ShowPreviousYrBill = .Item("showpreyrunpaidrecd")
                End If
            End With

        End Using
        Return CustFromSup
    End Function
    Private Sub PurchaseReturn_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub PurchaseReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A daybook load has already run LoadSettings and DataReload, so only the lookup controls
        ' are hidden and no grid cell is left selected.
        If LoadFrom = False Then
            LoadSettings()

        Else
            Me.TextEdit10.Visible = False
            Me.ComboBoxEdit6.Visible = False
            Me.DGVBills.CurrentCell = Nothing
            Me.DataGridView2.CurrentCell = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form in place: disposes components and every control, re-creates them and runs
    ''' LoadSettings to reset all state.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Index 0 is disposed each pass because disposing a control removes it from the
        ' collection, which shrinks the count until the loop ends.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub OpenPurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPurchaseReturnToolStripMenuItem.Click
        Me.ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ViewPurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPurchaseReturnToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns the highest purreturnrefno for this company and year plus one. With DESC order only
    ''' the first row is read, so if 17 is highest the result is 18; with no rows it is 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim MyConnectionString As String
        Dim NewBillNo As Integer = 0
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)

            MyConnection.Open()
            Dim strsql = "SELECT purreturnrefno FROM purreturnmain WHERE CompID =@compid and year=@year ORDER BY purreturnrefno DESC"
            Dim MyCommand As New SqlCommand(strsql, MyConnection)
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@year", CurAcYear)
            Dim Dr As SqlDataReader

            Dr = MyCommand.ExecuteReader()
            With Dr
                If .HasRows Then
                    .Read()
                    NewBillNo = .Item("purreturnrefno") + 1
                Else
                    NewBillNo = 1
                End If

            End With

        End Using
        Return NewBillNo
    End Function


    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole text is selected, clears the selection so that typing edits the date
        ' instead of replacing it.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        ' Enter or Tab moves on to the party field and refreshes the month total for the date just
        ' entered.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()
            Me.LabelControl17.Text = Format(CurBalance.TotalPurchaseReturnOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    ''' <summary>
    ''' Shows the party grid and fills it with suppliers only, or with both customers and suppliers
    ''' when UseCustSupList is set. A blank box loads every party of that kind; otherwise the typed
    ''' text filters the list. A failed fill only shows the message and leaves the grid's earlier
    ''' rows in place.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        Me.DGVPartyMast.Visible = True
        If UseCustSupList = False Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

End Class
