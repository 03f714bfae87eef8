' Lets the user pick a date range plus optional item and customer filters, then opens a Crystal
' Reports sales-return report in the shared RptForm viewer. The item-name, item-code and customer
' drop-downs are refilled from SQL Server every time they gain focus. The queries are limited to
' MyCompanyID, and the item lists also to CurAcYear. Focusing a drop-down also switches its radio
' group to the matching filter mode. On print, RadioGroup3 picks the detail or summary report file
' and every report table is pointed at the configured server. RadioGroup2 and RadioGroup1 then
' together choose one of six selection formulas built from the dates and the drop-down text.
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Imports System.Data.OleDb
Imports system.data

Public Class RptSalesRtn
    ''' <summary>
    ''' Set by the two SelectedIndexChanged handlers from the chosen LedList's ItemData; the print
    ''' path filters on the drop-down text, not on these IDs.
    ''' </summary>
    Dim ItemID, PartyID As Integer
    ''' <summary>
    ''' This button, the toolbar button, the Exit menu item, FormClosing and the Escape key all end
    ''' the form the same way: Dispose, then FlushMemory.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        Call FlushMemory()
    End Sub

    ''' <summary>
    ''' Resets the form to its just-opened state by destroying every control and building the
    ''' designer layout again, rather than clearing each field by hand.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' refers to the next remaining control until the count reaches zero.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        Call LoadDefault()
        DateEdit1.Focus()
    End Sub

    Private Sub RptSalesRtn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub RptSalesRtn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadDefault()
    End Sub

    ''' <summary>
    ''' Keeps both date pickers within the CSFromDate..CSToDate range and starts both on CSLastDate,
    ''' so a fresh report covers a single day. Declared as an untyped Function that returns Nothing,
    ''' so callers ignore the result.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = FText("Sales Return Report")
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
        Return Nothing
    End Function

    ''' <summary>
    ''' Focusing the item-name box switches RadioGroup1 to index 1 (filter by item name), reloads
    ''' the list and drops it open so the user can pick at once.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ' Cleared before reloading because LoadItemNames only appends; without this, each focus
        ' would add the whole list again.
        ComboBoxEdit1.Properties.Items.Clear()
        Call LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub


    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Clearing the items leaves SelectedIndex at -1. Exiting here avoids indexing into an
        ' empty item list.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim obj As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        ' LedList carries the database ID in ItemData next to the display text, so the ID is read
        ' from the item and not looked up again.
        ItemID = obj.ItemData
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        Call LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim obj As LedList = ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex)
        PartyID = obj.ItemData
    End Sub

    ''' <summary>
    ''' Fills the customer drop-down with every party whose type is 'Customer' for the current
    ''' company, sorted by name. No rows leaves the list empty.
    ''' </summary>
    Private Function LoadParty()
        Dim MyConnectionString As String = AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyCommand As SqlCommand
            Dim MyDataReader As SqlDataReader

            Dim strSQL As String = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =@CompID ORDER BY Name"
            MyCommand = New SqlCommand(strSQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyDataReader = MyCommand.ExecuteReader()
            If MyDataReader.HasRows Then
                While MyDataReader.Read
                    With ComboBoxEdit2
                        ' Each entry pairs the displayed name with its partyID, which
                        ' ComboBoxEdit2_SelectedIndexChanged later copies into PartyID.
                        .Properties.Items.Add(New LedList(MyDataReader("name"), MyDataReader("partyID")))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    Private Function LoadItemNames()
        Dim MyConnectionString As String = AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyCommand As SqlCommand
            Dim MyDataReader As SqlDataReader

            ' Lists only items that occur in sales-return details for this company and accounting
            ' year. GROUP BY collapses repeats, so an item returned on five bills shows once. The
            ' same name with two different IDs still appears twice.
            Dim strSQL As String = "SELECT itemname, itemID FROM salesReturndetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            MyCommand = New SqlCommand(strSQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@Year", CurAcYear)
            MyDataReader = MyCommand.ExecuteReader()
            If MyDataReader.HasRows Then
                While MyDataReader.Read
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(MyDataReader("itemname"), MyDataReader("itemID")))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    Private Function LoadItemCodes()
        Dim MyConnectionString As String = AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyCommand As SqlCommand
            Dim MyDataReader As SqlDataReader

            ' Same scope as LoadItemNames, but with distinct item codes only.
            Dim strSQL As String = "SELECT itemcode FROM salesReturndetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            MyCommand = New SqlCommand(strSQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@Year", CurAcYear)
            MyDataReader = MyCommand.ExecuteReader()
            If MyDataReader.HasRows Then
                While MyDataReader.Read
                    With ComboBoxEdit3
                        ' Codes are added as plain values, not LedList pairs, so no ID travels
                        ' with them and the report filter relies on the text alone.
                        .Properties.Items.Add(MyDataReader("itemcode"))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ' Reload reuses the toolbar reset handler, so both paths rebuild the form identically.
        Call ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Intercepts keys before the controls see them as dialog keys.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Tab is handed to the base as Keys.None, so the base does not perform its Tab
            ' handling for this form.
            Return MyBase.ProcessDialogKey(Keys.None)
        ElseIf keyData = Keys.Escape Then
            ' Escape tears the form down like the close buttons, and the key is still passed on to
            ' the base afterwards.
            Me.Dispose()
            Call FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Stops before any report file is loaded when the user lacks the "RPrint" right for this
        ' form, identified by its Name.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' RadioGroup3 index 1 selects the detail report file and index 0 the summary file. Any
        ' other index prints nothing.
        If RadioGroup3.SelectedIndex = 1 Then
            Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            oRpt.FileName = Application.StartupPath & "\Reports\ReportSalesRtnDet.rpt"
            ' With saved data disabled, the viewer queries the database for current rows instead
            ' of showing rows stored inside the .rpt file.
            oRpt.ReportOptions.EnableSaveDataWithReport = False
            ' Each table in a report keeps its own logon settings, so every table must be
            ' redirected to the configured server and database.
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In oRpt.Database.Tables
                Dim myLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo.ServerName = GetServerName()
                myLogOnInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                ' A server name of exactly ".\SQLEXPRESS" uses Windows integrated login with blank
                ' credentials. Any other name uses the SQLUserName and SQLPassword login.
                If myLogOnInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    myLogOnInfo.ConnectionInfo.Password = ""
                    myLogOnInfo.ConnectionInfo.UserID = ""
                    myLogOnInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    myLogOnInfo.ConnectionInfo.Password = SQLPassword
                    myLogOnInfo.ConnectionInfo.UserID = SQLUserName
                    myLogOnInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                myTable.ApplyLogOnInfo(myLogOnInfo)
            Next
            Dim Title As String = ""
            With RptForm
                .Text = "SALES RETURN REPORT BILLWISE..."
                Dim oldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                ' The new report is attached before the old one is closed and disposed, so the
                ' viewer never refers to a disposed document.
                .CrystalReportViewer1.ReportSource = oRpt
                If oldRpt IsNot Nothing Then
                    oldRpt.Close()
                    oldRpt.Dispose()
                End If
                ' RadioGroup2 index 0 means all customers and 1 means one customer. Inside,
                ' RadioGroup1 index 0 means no item filter, 1 filters by item name from
                ' ComboBoxEdit1, and 2 filters by item code from ComboBoxEdit3.
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        ' The formula fixes company, year and an inclusive date range. With
                        ' MyCompanyID 3, it starts "{SalesReturnMain.CompID}=3 and
                        ' {SalesReturnMain.Year}='" followed by CurAcYear. Dates go out as
                        ' MM/dd/yyyy between # signs, so day 5 of month 3 becomes #03/05/ followed
                        ' by the four-digit year, whatever CSDateFormat is used for the title.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        ' Replace doubles each single quote so the text stays inside the quoted
                        ' literal: an item called Men's Wear is written as 'Men''s Wear'.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        ' The customer filter compares the drop-down's display text with
                        ' customername, not PartyID.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If
                End If
                ' Every branch builds the same title, so only the date range varies. If
                ' RadioGroup2 is at neither index, Title stays empty and the viewer's selection
                ' formula is not set here.
                oRpt.SetParameterValue("Title", Title)
                .Show()
            End With
        ElseIf RadioGroup3.SelectedIndex = 0 Then
            ' The summary branch mirrors the detail branch step for step, differing only in the
            ' report file and the window caption.
            Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            oRpt.FileName = Application.StartupPath & "\Reports\ReportSalesRtnSum.rpt"
            oRpt.ReportOptions.EnableSaveDataWithReport = False
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In oRpt.Database.Tables
                Dim myLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo.ServerName = GetServerName()
                myLogOnInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                If myLogOnInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    myLogOnInfo.ConnectionInfo.Password = ""
                    myLogOnInfo.ConnectionInfo.UserID = ""
                    myLogOnInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    myLogOnInfo.ConnectionInfo.Password = SQLPassword
                    myLogOnInfo.ConnectionInfo.UserID = SQLUserName
                    myLogOnInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                myTable.ApplyLogOnInfo(myLogOnInfo)
            Next
            Dim Title As String = ""
            With RptForm
                .Text = "SALES RETURN REPORT ITEMWISE..."
                Dim oldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                .CrystalReportViewer1.ReportSource = oRpt
                If oldRpt IsNot Nothing Then
                    oldRpt.Close()
                    oldRpt.Dispose()
                End If
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = " {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " Sales Return Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesReturnMain.CompID}=" & MyCompanyID & " and {SalesReturnMain.Year}='" & CurAcYear & "' and {SalesReturnMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesReturnMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {SalesReturnMain.customername}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If
                End If
                oRpt.SetParameterValue("Title", Title)
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two focus handlers, this one reloads the list before switching RadioGroup1
    ''' to index 2 (filter by item code). The same clear-then-append rule applies.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        Call LoadItemCodes()
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
