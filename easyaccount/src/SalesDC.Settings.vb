' Sets up the sales delivery challan form when it loads and fills its customer and challan
' pickers. On load it points the table adapters at the configured connection string and shows the
' next challan number. It also limits the date pickers to the company date range, reads company
' flags and clears the per-document state. LoadCustomerNames fills ComboBoxEdit2 with distinct
' customer names from salesdcmain for the current year and company. LoadCustomerDCs then reads
' ComboBoxEdit2's text to list that customer's challans in ComboBoxEdit3, so a customer must be
' chosen first. A timer blinks a status label.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once from the Load handler; the order of steps matters because later flags overwrite
    ''' earlier defaults.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Sales Delivery Challan")
        ' Each adapter's design-time connection is replaced by the "MyConnectionString" app
        ' setting, so every adapter reaches the same database as the direct SqlConnection queries
        ' below.
        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TASalesOrderSelDetail.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillAllDetail.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        LoadSalesGridColsType()

        ' The new number is kept in SalesDCNumber and also shown in TextEdit15.
        SalesDCNumber = NextDCNo()
        TextEdit15.Text = SalesDCNumber
        DisType = "LESS"

        ' This is only a default: IsSalesDescFromPurchase below overwrites UpdatePrice when a
        ' compmast row exists for the company.
        UpdatePrice = False

        ' Min and max are given as strings formatted with CSDateFormat, and the initial date is
        ' CSLastDate; the same three settings repeat for DateEdit2, DateEdit5 and DateEdit6.
        DateEdit1.Properties.MinValue = Format(CompSetModule.CSFromDate, CompSetModule.CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CompSetModule.CSToDate, CompSetModule.CSDateFormat)
        DateEdit1.DateTime = CompSetModule.CSLastDate
        DateEdit2.Properties.MinValue = Format(CompSetModule.CSFromDate, CompSetModule.CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CompSetModule.CSToDate, CompSetModule.CSDateFormat)
        DateEdit2.DateTime = CompSetModule.CSLastDate


        TextEdit15.Focus()

        DateEdit5.Properties.MinValue = Format(CompSetModule.CSFromDate, CompSetModule.CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CompSetModule.CSToDate, CompSetModule.CSDateFormat)
        DateEdit5.DateTime = CompSetModule.CSLastDate
        DateEdit6.Properties.MinValue = Format(CompSetModule.CSFromDate, CompSetModule.CSDateFormat)
        DateEdit6.Properties.MaxValue = Format(CompSetModule.CSToDate, CompSetModule.CSDateFormat)
        DateEdit6.DateTime = CompSetModule.CSLastDate

        ' Besides returning the flag, this call sets UpdatePrice and SalesPrintFormat as side
        ' effects.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        UseCustSupList = CompSetModule.CheckIfSupCustListTogether()

        ' These lines reset the per-document state so the form starts as a new, unsaved challan
        ' with no customer, ledger or discount.
        CustDisPer = Decimal.Zero
        LedgerID = 0
        CustomerID = 0
        ItemMasterGridIDX = 0
        PStr = ""
        SalesDCID = 0
        LoadingExData = False
        DCUsed = False
    End Sub

    ''' <summary>
    ''' Reads the company row once and returns its salesdescfrpurchase flag. If no row matches, it
    ''' returns False, UpdatePrice keeps its earlier value and SalesPrintFormat is left unchanged.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim SDreader As SqlDataReader
        Dim SDRetValue As Boolean
        Using SDcn As New SqlConnection(MyConnectionString)
            SDcn.Open()
            Dim SDda As New SqlCommand("SELECT salesdescfrpurchase, printformat, updatesalesprice FROM compmast WHERE compid=@compid", SDcn)
            SDda.Parameters.AddWithValue("@compid", CStr(MyCompanyID))
            ' CloseConnection ties the connection's life to the reader, and the Using block
            ' disposes the connection on exit either way.
            SDreader = SDda.ExecuteReader(CommandBehavior.CloseConnection)
            With SDreader
                If .HasRows Then
                    ' Only the first matching row is read.
                    .Read()
                    UpdatePrice = .Item("updatesalesprice")
                    SDRetValue = .Item("salesdescfrpurchase")
                    SalesPrintFormat = .Item("printformat")
                End If
            End With

        End Using
        Return SDRetValue
    End Function

    ''' <summary>
    ''' Lists the customers that already have challans in the current year and company.
    ''' </summary>
    Private Sub LoadCustomerNames()
        Dim SalesDCConnectionString As String
        Dim SalesDCReader As SqlDataReader
        Dim SalesDCCommand As SqlCommand
        Dim SalesDCCon As SqlConnection = Nothing
        Try
            SalesDCConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            SalesDCCon = New SqlConnection(SalesDCConnectionString)
            SalesDCCon.Open()

            'Create a SqlCommand object and pass the constructor the connection string and the query string
            SalesDCCommand = New SqlCommand("SELECT customername FROM salesdcmain WHERE year=@year and compid=@compid group by customername", SalesDCCon)
            SalesDCCommand.Parameters.AddWithValue("@year", CStr(CurAcYear))
            SalesDCCommand.Parameters.AddWithValue("@compid", CStr(MyCompanyID))

            'Use the command object's ExecuteReader method to return a DataReader
            SalesDCReader = SalesDCCommand.ExecuteReader()

            ' When no rows come back, both combo boxes keep whatever items they held before.
            If SalesDCReader.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                While SalesDCReader.Read()
                    ComboBoxEdit2.Properties.Items.Add(SalesDCReader("customername"))
                End While

                ' Selecting index 0 picks the first customer name by default.
                ComboBoxEdit2.SelectedIndex = 0

            End If

        Catch ex As Exception
            ' Any failure is reported in a message box and swallowed, so the caller continues with
            ' the combos as they are.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' The Finally block closes the connection whether the query succeeded or failed.
            If SalesDCCon IsNot Nothing Then SalesDCCon.Close()
        End Try

    End Sub

    Private Sub LoadCustomerDCs()
        Dim SalesDCConnectionString As String
        Dim SalesDCReader As SqlDataReader
        Dim SalesDCCommand As SqlCommand
        Dim SalesDCCon As SqlConnection = Nothing
        Try
            SalesDCConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            SalesDCCon = New SqlConnection(SalesDCConnectionString)
            SalesDCCon.Open()

            'Create a SqlCommand object and pass the constructor the connection string and the query string
            SalesDCCommand = New SqlCommand("SELECT dcrefno, salesdcid FROM salesdcmain WHERE customername=@customername and year=@year and compid=@compid group by dcrefno, salesdcid", SalesDCCon)
            ' The filter is an exact match on the text currently in ComboBoxEdit2, whether it was
            ' chosen from the list or typed.
            SalesDCCommand.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            SalesDCCommand.Parameters.AddWithValue("@year", CStr(CurAcYear))
            SalesDCCommand.Parameters.AddWithValue("@compid", CStr(MyCompanyID))

            'Use the command object's ExecuteReader method to return a DataReader
            SalesDCReader = SalesDCCommand.ExecuteReader()

            If SalesDCReader.HasRows Then

                ComboBoxEdit3.Properties.Items.Clear()
                While SalesDCReader.Read()
                    ' Each item pairs the challan reference number with its salesdcid, so the
                    ' selected entry carries the record id.
                    ComboBoxEdit3.Properties.Items.Add(New LedList(SalesDCReader("dcrefno"), SalesDCReader("salesdcid")))
                End While

                ComboBoxEdit3.SelectedIndex = 0
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If SalesDCCon IsNot Nothing Then SalesDCCon.Close()
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips the label's visibility, which makes it blink at the timer's interval.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SalesDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed inside its own closing handler, and FlushMemory is then called.
        Me.Dispose()

        FlushMemory()
    End Sub

    Private Sub SalesDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

End Class
