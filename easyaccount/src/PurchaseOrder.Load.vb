' Runs the purchase order entry form. On load, LoadSettings points the table adapters at the
' configured connection string, resets the form's working fields, reads two company flags and
' limits three date editors to the company date range. It then fills in the next order number,
' which NextOrderNo and IsPurDescFound each get by querying the database on their own connection.
' The toolbar reset rebuilds every control and reruns LoadSettings, so a reset matches a fresh
' load.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    Private Sub LoadSettings()
        Text = FText("Purchase Order Entry")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        PurOrderNumber = 0
        LedgerID = 0
        SupplierID = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        PurchaseOrderID = 0
        LoadingExData = False
        DisType = "LESS"
        SupDisPer = 0
        UseCustSupList = CheckIfSupCustListTogether()
        UsePurItemDesc = IsPurDescFound()

        ' Each bound is formatted with CSDateFormat and turned back into a date with CDate.
        ' DateEdit3 and DateEdit4 get the same range, and all three start on CSLastDate.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit3.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit4.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit4.DateTime = CSLastDate

        LoadPurGridColsType()
        ' The order number comes from the database each time, so a reset also picks up orders
        ' saved since the form opened.
        PurOrderNumber = NextOrderNo()
        TextEdit1.Text = CStr(PurOrderNumber)
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, so it blinks at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub PurchaseOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Free objects in GUI
        Me.Dispose()
        'Free memory
        MemoryManagement.FlushMemory()
    End Sub


    ''' <summary>
    ''' Returns the company's puritemdescription flag for MyCompanyID. If compmast has no row for
    ''' that company, the return value is never assigned and the function gives the Boolean default,
    ''' False.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As SqlConnection = New SqlConnection(constr)
            conn.Open()
            Dim dReader As SqlDataReader
            Dim sqlComm As SqlCommand = New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", conn)
            sqlComm.Parameters.AddWithValue("@compid", MyCompanyID)
            dReader = sqlComm.ExecuteReader(CommandBehavior.CloseConnection)
            With dReader
                If .HasRows = True Then
                    .Read()
                    IsPurDescFound = CBool(.Item("puritemdescription"))
                End If
            End With
        End Using
    End Function

    Private Sub PurchaseOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Disposing a control removes it from Controls, so the loop always disposes index 0 until the
    ''' collection is empty. InitializeComponent then recreates the designer controls, and
    ''' LoadSettings applies the defaults again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub


    Private Sub ViewPurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPurchaseOrderToolStripMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' PerformClick sends the menu item through the toolbar button's handler, so both share one
    ''' code path.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindPurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPurchaseOrderToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Free objects in GUI
        Me.Dispose()
        'Free memory
        MemoryManagement.FlushMemory()
    End Sub


    ''' <summary>
    ''' Takes the highest purorderno for this company and CurAcYear and adds one; for example, a top
    ''' order of 41 gives 42. A year with no orders starts at 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer

        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As SqlConnection = New SqlConnection(constr)
            conn.Open()

            Dim dReader As SqlDataReader
            Dim sqlStr As String
            Dim sqlComm As SqlCommand
            sqlStr = "SELECT TOP 1 purorderno FROM purordermain WHERE CompID =@compid" _
                     & " and year=@year ORDER BY purorderno DESC"
            sqlComm = New SqlCommand(sqlStr, conn)
            sqlComm.Parameters.AddWithValue("@compid", MyCompanyID)
            sqlComm.Parameters.AddWithValue("@year", CurAcYear)
            dReader = sqlComm.ExecuteReader
            If dReader.HasRows Then
                dReader.Read()
                NextOrderNo = CInt(dReader.Item("purorderno") + 1)
                ' Leaving through Exit Function still ends the Using block, so the connection is
                ' disposed.
                Exit Function
            End If
            NextOrderNo = 1
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is cleared so the next keystroke does
        ' not replace it.
        If DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If

        ' Enter and Tab both move focus to TextEdit2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()

        End If
    End Sub


End Class
