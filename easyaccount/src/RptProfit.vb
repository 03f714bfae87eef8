' Builds a profit report for the current company and accounting year and shows it in the Crystal
' Reports viewer on RptForm. On load and on reload, both date pickers are limited to the company's
' period and set to its start and end. Focusing one of the three combo boxes switches the matching
' filter mode and refills that box from the database with customers, item names with IDs, or item
' codes. The print button checks the user's print right and picks the billwise or itemwise .rpt.
' It then points every report table at the configured server and builds a record selection formula
' from the dates, the item choice and the party choice, taking names and codes from the combo
' boxes' text.
Imports System.Configuration
Imports System.Data.SqlClient

Public Class RptProfit
    ''' <summary>
    ''' Set to the LedList ItemData of the entry chosen in ComboBoxEdit1; it keeps its last value
    ''' when the selection goes to -1, because the handler exits early.
    ''' </summary>
    Dim ItemID As Integer
    ''' <summary>
    ''' Set to the LedList ItemData of the entry chosen in ComboBoxEdit2, with the same early exit
    ''' on a negative index.
    ''' </summary>
    Dim PartyID As Integer
    ''' <summary>
    ''' Every close path (this button, ToolStripButton2, the Exit menu item, FormClosing and Escape
    ''' in ProcessDialogKey) disposes the form first and then calls MemoryManagement.FlushMemory, in
    ''' that order.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a child control removes it from Me.Controls, so
    ''' the loop keeps disposing index 0 until the collection is empty. InitializeComponent then
    ''' creates fresh controls; because they are WithEvents fields, the Handles clauses attach to
    ''' the new instances. LoadDefault then reapplies the date limits and defaults, as on first
    ''' load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()

        InitializeComponent()
        LoadDefault()
        DateEdit1.Focus()
    End Sub

    Private Sub RptProfit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RptProfit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefault()
    End Sub

    ''' <summary>
    ''' Returns Nothing, and no caller uses the result. Both pickers get CSFromDate as MinValue and
    ''' CSToDate as MaxValue. The first picker is set to the start and the second to the end, so by
    ''' default the report covers the whole company period.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = GeneralSetting.FText("Profit Report")

        DateEdit1.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit1.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit2.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit2.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit1.DateTime = CompSetModule.CSFromDate
        DateEdit2.DateTime = CompSetModule.CSToDate

        Return Nothing
    End Function

    ''' <summary>
    ''' Focusing the item-name box switches RadioGroup1 to index 1 (selected item name). The list is
    ''' refilled from the database on every focus, so it includes bills saved since the form opened,
    ''' and then the dropdown opens.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen or the list has just been cleared; exiting
        ' here avoids indexing a missing entry.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' LoadItemNames adds only LedList instances to this box, which is why the cast holds.
        Dim selectedItem As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        ItemID = selectedItem.ItemData
    End Sub

    ''' <summary>
    ''' Same pattern for parties: index 1 of RadioGroup2 means one selected customer.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim selectedItem As LedList = ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex)
        PartyID = selectedItem.ItemData
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with parties of type 'Customer' for the current company only, sorted by
    ''' name, and each entry carries partyID as its ItemData. With no matching rows the box stays
    ''' empty. Returns Nothing.
    ''' </summary>
    Private Function LoadParty()
        ComboBoxEdit2.Properties.Items.Clear()
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(conStr)
            con.Open()
            Dim sqlcmd As String = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =@CompID ORDER BY Name"
            Dim cmd As New SqlCommand(sqlcmd, con)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    With ComboBoxEdit2
                        .Properties.Items.Add(New LedList(CStr(reader("name")), CInt(reader("partyID"))))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists each distinct pair of item name and item ID found in this company's sales bill details
    ''' for the current accounting year. GROUP BY on both columns collapses repeated sales into one
    ''' entry, but a name recorded under two IDs appears twice. There is no ORDER BY, so the order
    ''' is whatever the server returns.
    ''' </summary>
    Private Sub LoadItemNames()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(conStr)
            con.Open()
            Dim sqlcmd As String = "SELECT itemname, itemID FROM salesbilldetail " & _
"WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim cmd As New SqlCommand(sqlcmd, con)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(CStr(reader("itemname")), CInt(reader("itemID"))))
                    End With
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Works like LoadItemNames but for item codes. Entries are the raw column values rather than
    ''' LedList objects, so no ID is kept and the report filters on ComboBoxEdit3.Text.
    ''' </summary>
    Private Sub LoadItemCodes()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(conStr)
            con.Open()
            Dim sqlcmd As String = "SELECT itemcode FROM salesbilldetail " & _
"WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim cmd As New SqlCommand(sqlcmd, con)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    With ComboBoxEdit3
                        .Properties.Items.Add(reader("itemcode"))
                    End With
                Loop
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Runs the same rebuild as ToolStripButton1 through PerformClick.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Tab is replaced with Keys.None before the base handler sees it, so Tab never moves focus
    ''' between controls on this form. Escape disposes the form, like the other close paths.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The right is looked up under this form's Name with the key "RPrint"; without it the
        ' method stops before any report is loaded.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' Index 1 is the second option, "Billwise Qty", and this branch loads
        ' ReportProfitBillwise.rpt; index 0 below loads ReportProfitItemwise.rpt. If neither
        ' option is chosen, no branch runs and nothing is shown.
        If RadioGroup3.SelectedIndex = 1 Then
            ' A new ReportDocument is created on each click, and the .rpt is read from the Reports
            ' folder under the application's startup path.
            Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptdoc.FileName = (Application.StartupPath & "\Reports\ReportProfitBillwise.rpt")
            ' With saved data turned off, the viewer reads from the database rather than from data
            ' stored inside the .rpt file.
            rptdoc.ReportOptions.EnableSaveDataWithReport = False
            ' Every table in the report is pointed at the current server and database. Only the
            ' exact server name .\SQLEXPRESS gets Windows integrated security with blank
            ' credentials; any other name logs on with the SQL user name and password held in
            ' CompSetModule.
            For Each table As CrystalDecisions.CrystalReports.Engine.Table In rptdoc.Database.Tables
                Dim logon As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo

                logon.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                logon.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()

                If logon.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    logon.ConnectionInfo.Password = ""
                    logon.ConnectionInfo.UserID = ""
                    logon.ConnectionInfo.IntegratedSecurity = True
                Else
                    logon.ConnectionInfo.Password = CompSetModule.SQLPassword
                    logon.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    logon.ConnectionInfo.IntegratedSecurity = False
                End If
                table.ApplyLogOnInfo(logon)
            Next
            Dim strcap As String = ""
            ' RptForm is named by its type, so this is the form's default instance. Its caption,
            ' report source and selection formula are overwritten on each click.
            With RptForm
            .Text = "PROFIT REPORT BILLWISE..."
            .CrystalReportViewer1.ReportSource = rptdoc
            ' RadioGroup2 sets the party scope: 0 means all parties, and 1 adds a customername
            ' match on ComboBoxEdit2's text. RadioGroup1 sets the item scope: 0 means all items, 1
            ' the item name in ComboBoxEdit1, 2 the item code in ComboBoxEdit3. Any other index
            ' leaves strcap empty and keeps the viewer's previous SelectionFormula.
            If RadioGroup2.SelectedIndex = 0 Then
                If RadioGroup1.SelectedIndex = 0 Then 'All Items
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    ' Every formula starts with the company, the accounting year (quoted as text)
                    ' and an inclusive date range. Dates go into Crystal #...# literals as month,
                    ' day and four-digit year; the backslashes force a literal slash, so the 3rd
                    ' of April is written 04/03 followed by the year.
                    .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & _
                                                                                                "' and {SalesBillMain.SalesDate} >=#" & _
                                                                                    Format(DateEdit1.DateTime, "MM\/dd\/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & _
                                                                                    Format(DateEdit2.DateTime, "MM\/dd\/yyyy") & "#"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'Selected Item Name
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    ' Doubling each single quote keeps an item name that contains an apostrophe
                    ' inside the quoted Crystal string. An empty box produces ='' in the formula.
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'Selected Item Code
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                End If
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                If RadioGroup1.SelectedIndex = 0 Then 'All Items
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'Selected Item Name
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    ' The item and party conditions are joined with and, so a record must match
                    ' both.
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'Selected Item Code
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                End If
            End If
            ' The caption holds only the date range, formatted with CompSetModule.CSDateFormat,
            ' and is the same for every filter choice. It is passed to the report through the
            ' parameter named Title, so the .rpt has to define that parameter.
            rptdoc.SetParameterValue("Title", strcap)
            .Show()
            End With
        ElseIf RadioGroup3.SelectedIndex = 0 Then
            ' Index 0 is "Itemwise Total Qty" and loads the Itemwise .rpt. The steps below repeat
            ' the branch above; any change to the filters or logon must be made in both places.
            Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptdoc.FileName = (Application.StartupPath & "\Reports\ReportProfitItemwise.rpt")
            rptdoc.ReportOptions.EnableSaveDataWithReport = False
            For Each table As CrystalDecisions.CrystalReports.Engine.Table In rptdoc.Database.Tables
                Dim logon As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo

                logon.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                logon.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()

                If logon.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    logon.ConnectionInfo.Password = ""
                    logon.ConnectionInfo.UserID = ""
                    logon.ConnectionInfo.IntegratedSecurity = True
                Else
                    logon.ConnectionInfo.Password = CompSetModule.SQLPassword
                    logon.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    logon.ConnectionInfo.IntegratedSecurity = False
                End If
                table.ApplyLogOnInfo(logon)
            Next
            Dim strcap As String = ""
            With RptForm
            .Text = "PROFIT REPORT ITEMWISE..."
            .CrystalReportViewer1.ReportSource = rptdoc
            If RadioGroup2.SelectedIndex = 0 Then
                If RadioGroup1.SelectedIndex = 0 Then 'All Items
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & _
                                                                                                "' and {SalesBillMain.SalesDate} >=#" & _
                                                                                    Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & _
                                                                                    Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'Selected Item Name
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'Selected Item Code
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                End If
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                If RadioGroup1.SelectedIndex = 0 Then 'All Items
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'Selected Item Name
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'Selected Item Code
                    strcap = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Profit Details..."
                    .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CompSetModule.CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {salesbillmain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                End If
            End If
            ' Same Title parameter as in the billwise branch, so ReportProfitItemwise.rpt also
            ' needs a parameter with that name.
            rptdoc.SetParameterValue("Title", strcap)
            .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Focusing the code box switches RadioGroup1 to index 2 (selected item code), reloads the
    ''' codes from the database and then opens the list.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
    End Sub
End Class
