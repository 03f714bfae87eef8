' Sets up the rental bill form and resets it between bills. LoadSettings clears the bill's working
' fields, points the table adapters at the configured database and fills the agent, bank and
' price-list pickers. It then limits the date editors to the accounting period and either asks for
' a voucher name or proposes the next bill number. Rental_Load runs LoadSettings itself unless
' LoadFromDaybook has already run it and set LoadFrom; in that case it only adjusts focus and the
' grid for showing an existing bill. NextOrderNo and IsSingleNumberSystem read Rentalmain and
' compmast to number bills per voucher name or per company and year.
Imports System.Configuration
Imports System.Data.SqlClient

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AddLessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents TransportCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' LoadSettings runs before DataReload, so its resets of fields and editors happen first and
    ''' anything DataReload fills in is left in place, because the Load event then skips
    ''' LoadSettings.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        Call LoadSettings()
        ' Tells Rental_Load that settings are already loaded and an existing bill is shown.
        LoadFrom = True
        Call DataReload(ExEntryRefNo, CallFrom, VType)
    End Sub
    Private Sub LoadSettings()
        Text = GeneralSetting.FText("Material Rental Bill")
        LoadSalesGridColsType()

        ' All five adapters take the same AppSettings key, MyConnectionString, that the direct
        ' SqlConnection queries in this class use.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesOrderSelDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' These working values are reset on every call, including after the New button rebuilds
        ' the form, so nothing carries over from the previous bill; the discount starts as type
        ' "LESS" at 0 percent.
        LedgerID = 0
        CustomerID = 0
        AgentLedgerID = 0
        SalesPrintFormat = "Report"
        RentalExID = 0
        IsPaid = False
        ItemMasterGridIDX = 0
        DisType = "LESS"
        DisPer = 0.0
        PriceGrp = ""
        RentalBillID = 0
        RentalLedgerID = 0
        TransID = 0
        TransRefNumber = 0
        DGVLoad = False
        CashLedgerId = 0
        CashLedgerName = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""
        BankID = 0

        Call FindVouchers("Rental")
        UseCustSupList = CheckIfSupCustListTogether()

        Call LoadAgents()
        Call LoadAgentCommissionLedgers()
        Call LoadBankNames()
        Call LoadPriceLists()

        ' With more than one voucher name listed, the voucher group is shown at a fixed position
        ' and focused so the user picks one first. With one or none, the bill number is proposed
        ' at once from NextOrderNo, which filters by whatever ComboBoxEdit11 currently holds.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            GroupControl13.Location = New Point(125, 3)
            GroupControl13.Visible = True
            ComboBoxEdit11.Focus()
        Else
            GroupControl13.Visible = False
            TextEdit26.Text = NextOrderNo()
            TextEdit26.Focus()
        End If

        ' DateEdit1, 4 and 5 accept only dates from CSFromDate to CSToDate, formatted with
        ' CSDateFormat, and start on CSLastDate; DateEdit7 and 8 have no limits and start on
        ' today.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)

        DateEdit1.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit7.DateTime = Today
        DateEdit8.DateTime = Today

        ' The month's rental total for the bill date is shown here and refreshed when the user
        ' leaves DateEdit1 with Enter or Tab.
        LabelControl25.Text = Format(CurBalance.TotalRentalOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' A missing rental ledger only produces a warning; the form still finishes loading.
        If IsRentalLedgerFound() = False Then
            MsgBox("RENTAL ACCOUNT Ledger Not Found..! Please Create NEW RENTAL ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

    End Sub

    ''' <summary>
    ''' GROUP BY returns each price list number for the company once, highest first. The picker text
    ''' is set to 0 whether or not any rows were found. CloseConnection ties the connection to the
    ''' reader, and the Using block disposes the connection either way.
    ''' </summary>
    Private Sub LoadPriceLists()
        ComboBoxEdit19.Properties.Items.Clear()

        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConString)
            MyCon.Open()
            Dim MyCmd As New SqlCommand("SELECT pricelistno FROM pricelist WHERE compid=@compid GROUP BY pricelistno ORDER BY pricelistno DESC", MyCon)
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim MyRead As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyRead
                If .HasRows Then
                    While .Read
                        ComboBoxEdit19.Properties.Items.Add(!pricelistno)
                    End While
                End If
            End With
            ComboBoxEdit19.Text = 0
        End Using
    End Sub
    ''' <summary>
    ''' Toggling visibility on each tick makes the status label blink at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    Private Sub Rental_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' When opened from the daybook, LoadFrom is already True and LoadSettings has run, so only the
    ''' item picker, grid cell and focus are adjusted, and the bill number box is locked.
    ''' </summary>
    Private Sub Rental_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False 'item master
            Me.DataGridView2.CurrentCell = Nothing ' this is to avoid losing contents
            DateEdit1.Focus()
            TextEdit26.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Disposes the components container and every control, then rebuilds the designer layout,
    ''' giving a blank bill in the same form instance. The loop keeps disposing Controls(0) because
    ''' disposing a child control removes it from its parent's collection. LoadSettings must come
    ''' after InitializeComponent, since it fills the new controls. LoadFrom is not reset here.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'New BT
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
        GetAllLedgerBalanceUpdated()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick() 'Delete BT
    End Sub
    Private Sub ViewSalesBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSalesBillToolStripMenuItem.Click
        ToolStripButton4.PerformClick() 'Find BT
    End Sub
    ''' <summary>
    ''' Unlike the FormClosing path, Exit calls ReleaseSalesDC and ReleaseSalesBills before
    ''' disposing the form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleaseSalesDC()
        ReleaseSalesBills()
        Dispose()
        FlushMemory()
    End Sub
    'Rental----------------------------------------------------
    Private Function NextOrderNo() As Integer
        ' The highest Rentalbillrefno for the company and year is read, filtered by voucher name
        ' unless the single numbering system is on, and the next number is one more than it; for
        ' example, a highest of 41 gives 42, and no rows gives 1. Only the first row of the
        ' descending list is read.
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConString)
            MyCon.Open()
            Dim MyStr As String = ""
            ' IsSingleNumberSystem opens its own connection while this one is already open.
            If IsSingleNumberSystem() = False Then
                MyStr = "SELECT Rentalbillrefno FROM Rentalmain WHERE Rentalvname =@vname and CompID =@compid and year=@year ORDER BY Rentalbillrefno DESC"
            Else
                MyStr = "SELECT Rentalbillrefno FROM Rentalmain WHERE CompID =@compid and year=@year ORDER BY Rentalbillrefno DESC"
            End If
            Dim MyCmd As New SqlCommand(MyStr, MyCon)
            ' @vname is always added, even when the single-number query does not refer to it.
            MyCmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            MyCmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim MyRead As SqlDataReader = MyCmd.ExecuteReader
            With MyRead
                If .HasRows Then
                    .Read()
                    Return CInt(!Rentalbillrefno + 1)

                Else
                    Return 1

                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' SingleNumber keeps its default of False when compmast has no row for the company, so such a
    ''' company is numbered per voucher name.
    ''' </summary>
    Private Function IsSingleNumberSystem() As Boolean
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SingleNumber As Boolean
        Using MyCon As New SqlConnection(ConString)
            MyCon.Open()
            Dim MyCmd As New SqlCommand("SELECT singlenumbersystem FROM compmast WHERE compid=@compid", MyCon)
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim MyRead As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyRead
                If .HasRows Then
                    .Read()
                    SingleNumber = CBool(!singlenumbersystem)
                End If
            End With
        End Using
        Return SingleNumber
    End Function

    ''' <summary>
    ''' A fully selected date is deselected before the key is handled, so typing does not replace
    ''' the whole date at once.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        ' Enter or Tab moves focus on to the party box and recomputes the month's rental total for
        ' the new date.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            LabelControl25.Text = Format(CurBalance.TotalRentalOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub


    ''' <summary>
    ''' The party grid is shown and filled on focus. Customers are listed together with Contractors,
    ''' or with Suppliers when UseCustSupList is set. Empty text lists every such party; otherwise
    ''' the typed text is passed to the name-matching fill. A fill error is only shown in a message
    ''' box, and the grid stays visible.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then

                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Else


                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            Else

                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            End If
        End If
    End Sub
End Class
