' Lets the user choose a date range, an item filter (all, by item name or by item code), a
' customer filter (all or one customer) and a layout (billwise or itemwise), then opens a Crystal
' report filtered by those choices. Each lookup combo box is emptied and refilled from the
' database whenever it gains focus, and focusing it also switches the matching radio group to its
' "selected" option. The print button checks the user's right, points every report table at the
' current server and database, builds a Crystal selection formula from the radio groups and combo
' text, and shows the result in RptForm's viewer. Every close path disposes the form and then
' calls FlushMemory.
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraBars
Imports CrystalDecisions.Shared

Public Class RptSalesOrder

#Region "Close from button and toolstrip"
    ''' <summary>
    ''' Close button; the toolstrip button, the Exit menu item, FormClosing and the Escape key all
    ''' run the same Dispose then FlushMemory sequence.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
#End Region

#Region "Reload"
    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a control removes it from its parent's Controls
    ''' collection, so index 0 always holds the next remaining control and the loop ends once the
    ''' collection is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent creates fresh date editors with no limits, so LoadDefault must run
        ' again to restore the allowed range and default dates.
        LoadDefault()
        Me.DateEdit1.Focus()
    End Sub
#End Region

#Region "Form Event"
    ''' <summary>
    ''' Disposing here means a closed form cannot be shown again; a new instance is needed.
    ''' </summary>
    Private Sub RptSalesOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub RptSalesOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefault()
    End Sub
#End Region

    ''' <summary>
    ''' ItemData of the last entry picked in ComboBoxEdit1. It keeps its old value when the
    ''' selection is cleared, because the handler exits on index -1.
    ''' </summary>
    Dim ItemID As Integer
    ''' <summary>
    ''' ItemData of the last customer picked in ComboBoxEdit2, kept the same way as ItemID.
    ''' </summary>
    Dim PartyID As Integer

#Region "Loading"
    ''' <summary>
    ''' Limits both date pickers to the CSFromDate..CSToDate range and sets both to CSLastDate, so
    ''' the default report covers that single day. Declared as a Function but always returns
    ''' Nothing.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = FText("Sales Report")

        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate

        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
        Return Nothing
    End Function

    ''' <summary>
    ''' Moves RadioGroup1 to index 1 (filter by item name) as soon as the user enters the item-name
    ''' box. The list is cleared first because LoadItemNames only appends; without the Clear, each
    ''' focus would add another copy of every item.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when no list entry is selected, for example after the list has just
        ' been cleared; indexing Items with -1 would throw.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim ItemClass As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        ItemID = ItemClass.ItemData
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ' Same pattern as the item-name box: RadioGroup2 moves to index 1 (selected customer),
        ' then the list is cleared and reloaded before the popup opens.
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim PartiClass As LedList = CType(ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex), LedList)
        PartyID = PartiClass.ItemData
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with every party whose type is 'Customer' in the current company, sorted
    ''' by name. Each entry is a LedList pairing the display name with partyID, which the
    ''' SelectedIndexChanged handler reads back as ItemData. With no matching rows the box stays
    ''' empty.
    ''' </summary>
    Private Function LoadParty()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(ConString)
            conn.Open()
            Dim Sql As String = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =@CompID ORDER BY Name"
            Dim cmd As New SqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dRead As SqlDataReader = cmd.ExecuteReader
            If dRead.HasRows = True Then
                While dRead.Read
                    ComboBoxEdit2.Properties.Items.Add(New LedList(dRead.Item("name"), dRead.Item("partyID")))
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists items that appear on this company's sales bill details for the current accounting
    ''' year, so an item with no sales this year cannot be chosen. GROUP BY makes each (itemname,
    ''' itemID) pair appear once; one name stored under two IDs shows as two entries with the same
    ''' text. The query has no ORDER BY, so list order is whatever the server returns.
    ''' </summary>
    Private Function LoadItemNames()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(ConString)
            conn.Open()
            Dim Sql As String = "SELECT itemname, itemID FROM salesbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim cmd As New SqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim dRead As SqlDataReader = cmd.ExecuteReader
            If dRead.HasRows = True Then
                While dRead.Read
                    ComboBoxEdit1.Properties.Items.Add(New LedList(dRead.Item("itemname"), dRead.Item("itemID")))
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Distinct item codes from the same sales bill details for the company and year. They are
    ''' added as plain values, not LedList, so no ID travels with them; the report filters by the
    ''' combo's text alone.
    ''' </summary>
    Private Function LoadItemCodes()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(ConString)
            conn.Open()
            Dim Sql As String = "SELECT itemcode FROM salesbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim cmd As New SqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim dRead As SqlDataReader = cmd.ExecuteReader
            If dRead.HasRows = True Then
                While dRead.Read
                    ComboBoxEdit3.Properties.Items.Add(dRead.Item("itemcode"))
                End While
            End If
        End Using
        Return Nothing
    End Function
#End Region

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ' Routes the menu command through the toolbar button so both share one rebuild path.
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Tab is replaced with Keys.None before the base call, so the base dialog-key handling
    ''' receives no Tab key. Escape closes the form like the close buttons.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#Region "Report generation"
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The report is not built unless HaveRight grants "RPrint" for this form's name.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim apTbl As Table
        Dim TableLoI As TableLogOnInfo

        Dim repSale As ReportDocument
        Dim strTitle As String

        'Billwise
        If RadioGroup3.SelectedIndex = 1 Then 'billwise 
            repSale = New ReportDocument
            repSale.FileName = Application.StartupPath & "\Reports\ReportSalesDet.rpt"
            ' Turns off the report option that saves data together with the report.
            repSale.ReportOptions.EnableSaveDataWithReport = False

            ' Every table in the .rpt gets the runtime server and database; without this the
            ' report would use the connection details stored in the file. The local ".\SQLEXPRESS"
            ' instance is reached with Windows integrated security and blank credentials, while
            ' any other server name uses the stored SQL user name and password.
            For Each apTbl In repSale.Database.Tables
                TableLoI = apTbl.LogOnInfo
                TableLoI.ConnectionInfo.ServerName = GetServerName()
                TableLoI.ConnectionInfo.DatabaseName = GetDBPathName()
                If TableLoI.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TableLoI.ConnectionInfo.Password = ""
                    TableLoI.ConnectionInfo.UserID = ""
                    TableLoI.ConnectionInfo.IntegratedSecurity = True
                Else
                    TableLoI.ConnectionInfo.Password = SQLPassword
                    TableLoI.ConnectionInfo.UserID = SQLUserName
                    TableLoI.ConnectionInfo.IntegratedSecurity = False
                End If
                apTbl.ApplyLogOnInfo(TableLoI)
            Next
            ' The title starts empty. If RadioGroup1 or RadioGroup2 sits on an index not handled
            ' below, the title stays empty and no SelectionFormula is assigned, so the viewer
            ' keeps whatever formula it already had.
            strTitle = ""
            With RptForm
                .Text = "SALES ORDER REPORT BILLWISE..."
                .CrystalReportViewer1.ReportSource = repSale
                ' The outer test on RadioGroup2 chooses all customers (0) or one customer (1). The
                ' inner test on RadioGroup1 chooses no item filter (0), item name from
                ' ComboBoxEdit1 (1) or item code from ComboBoxEdit3 (2). Every formula restricts
                ' company, accounting year (compared as text) and an inclusive SalesDate range
                ' written month/day/year between # delimiters.
                If RadioGroup2.SelectedIndex = 0 Then 'all customers
                    If RadioGroup1.SelectedIndex = 0 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Me.DateEdit1.DateTime.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# and {SalesOrderMain.SalesDate} <=#" & Me.DateEdit2.DateTime.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        ' Filters use the combo's typed or selected text, not ItemID. Doubling
                        ' single quotes keeps a name such as Men's Shirt intact inside the Crystal
                        ' string literal, as 'Men''s Shirt'; otherwise the quote would end the
                        ' literal early.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then 'selected item code
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then 'selected customer
                    If RadioGroup1.SelectedIndex = 0 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        ' Customer filtering compares the customer name stored on SalesOrderMain
                        ' with ComboBoxEdit2's text, so the text must match that stored name
                        ' exactly.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        ' Item and customer conditions are joined with "and", so only orders for
                        ' that customer that contain that item are selected.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then 'selected item code
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If
                End If
                ' The title text is the same for every filter combination; only the dates in it
                ' change. The Title parameter is filled after the report is attached to the
                ' viewer.
                repSale.SetParameterValue("Title", strTitle)
                .Show()
            End With


            'Itemwise
        ElseIf RadioGroup3.SelectedIndex = 0 Then

            ' The itemwise branch repeats the billwise logon and formula logic with only the
            ' report file and caption changed. Both .rpt files must therefore expose
            ' SalesOrderMain and salesbilldetail fields with these names, and any change to a
            ' formula has to be made in both branches.
            repSale = New ReportDocument
            repSale.FileName = Application.StartupPath & "\Reports\ReportSalesSum.rpt"
            repSale.ReportOptions.EnableSaveDataWithReport = False

            For Each apTbl In repSale.Database.Tables
                TableLoI = apTbl.LogOnInfo
                TableLoI.ConnectionInfo.ServerName = GetServerName()
                TableLoI.ConnectionInfo.DatabaseName = GetDBPathName()
                If TableLoI.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TableLoI.ConnectionInfo.Password = ""
                    TableLoI.ConnectionInfo.UserID = ""
                    TableLoI.ConnectionInfo.IntegratedSecurity = True
                Else
                    TableLoI.ConnectionInfo.Password = SQLPassword
                    TableLoI.ConnectionInfo.UserID = SQLUserName
                    TableLoI.ConnectionInfo.IntegratedSecurity = False
                End If
                apTbl.ApplyLogOnInfo(TableLoI)
            Next
            strTitle = ""
            With RptForm
                .Text = "SALES ORDER REPORT ITEMWISE..."
                .CrystalReportViewer1.ReportSource = repSale
                If RadioGroup2.SelectedIndex = 0 Then 'all customers
                    If RadioGroup1.SelectedIndex = 0 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then 'selected item code
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then 'selected customer
                    If RadioGroup1.SelectedIndex = 0 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then 'selected item code
                        strTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales Order Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesOrderMain.CompID}=" & MyCompanyID & " and {SalesOrderMain.Year}='" & CurAcYear & "' and {SalesOrderMain.SalesDate} >=#" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesOrderMain.SalesDate} <=#" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {SalesOrderMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If
                End If
                repSale.SetParameterValue("Title", strTitle)
                .Show()
            End With
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Same reload-on-focus pattern as the other two boxes. Here RadioGroup1 is set to 2 (filter by
    ''' item code) after the list is reloaded.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.ShowPopup()

    End Sub

    ''' <summary>
    ''' Nothing needs recording here, because the report reads ComboBoxEdit3.Text directly when it
    ''' is built.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
