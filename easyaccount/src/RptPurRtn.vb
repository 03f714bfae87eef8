' Lets the user pick a return date range, an optional supplier and an optional item (by name or by
' code), then opens a Crystal Reports purchase return report filtered to those choices. The three
' combo boxes fill from the database only when they get focus, and each also switches its radio
' group into the matching filter mode. SimpleButton2 checks the print right and loads the detail
' or summary .rpt file depending on RadioGroup3. It then points every report table at the current
' server and database, builds a selection formula from RadioGroup2 and RadioGroup1, and shows the
' shared RptForm. The close, exit and Escape paths dispose the form and call FlushMemory, while
' reload rebuilds all controls from the designer.
Imports System.Configuration
Imports easyaccount.MemoryManagement
Imports easyaccount.LedList
Public Class RptPurRtn

#Region "Form_Closing"
    ''' <summary>
    ''' Disposes the form and then asks MemoryManagement to flush memory; the toolbar, menu,
    ''' FormClosing and Escape paths below use the same pair of calls.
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
    ''' Reload: disposes the designer components and every child control, then re-runs
    ''' InitializeComponent so all radio groups, combos and dates return to designer defaults before
    ''' LoadDefault reapplies the period limits.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so repeatedly
        ' disposing Controls(0) empties the collection and the loop ends.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent alone would leave the date editors without the period limits, so
        ' LoadDefault must follow it.
        LoadDefault()
        Me.DateEdit1.Focus()
    End Sub

    Private Sub RptPurRtn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
#End Region

#Region "Form_Load"
    Private Sub RptPurRtn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefault()
    End Sub
    ''' <summary>
    ''' Restricts both date editors to the company period CSFromDate..CSToDate and opens the form
    ''' showing the whole period (start in DateEdit1, end in DateEdit2).
    ''' </summary>
    Private Sub LoadDefault()
        Me.Text = GeneralSetting.FText("Purchase Return Report")
        ' The limits are formatted with CSDateFormat and parsed back with CDate, so that format
        ' must be one CDate can read under the current culture or this line throws.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSFromDate
        DateEdit2.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit2.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit2.DateTime = CSToDate
    End Sub
#End Region

#Region "Party Select and Item Select"
    ''' <summary>
    ''' Hold the ItemData of the chosen LedList entries; the report formulas below filter on the
    ''' combo text rather than on these IDs.
    ''' </summary>
    Private ItemID As Integer
    Private PartyID As Integer
    ''' <summary>
    ''' Focusing the item-name combo implies the item-name filter, so RadioGroup1 moves to index 1
    ''' before the list is rebuilt.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        'display the item names into combo box of item names
        Me.RadioGroup1.SelectedIndex = 1
        ' Cleared before every reload; without this each focus would append another full copy of
        ' the names.
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, so the cast is skipped; the DirectCast relies
    ''' on LoadItemNames adding only LedList entries.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        'display the item id of the selected item
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim item As LedList = DirectCast(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        ItemID = item.ItemData
    End Sub
    ''' <summary>
    ''' Same pattern for suppliers: focusing the party combo sets RadioGroup2 to index 1 (one
    ''' party), clears the list, reloads and opens the popup.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        'Display the party names into the combo box of partyname
        Me.RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        Me.ComboBoxEdit2.ShowPopup()
    End Sub
    ''' <summary>
    ''' Records the partyID of the selected supplier; like ItemID it is not read by the report code.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        'dispaly the party id of the sellectedd party
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim item As LedList = DirectCast(ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex), LedList)
        PartyID = item.ItemData
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit2 with suppliers of the current company only (type='Supplier'), sorted by
    ''' name, each as a LedList carrying its partyID; the return value is always Nothing and callers
    ''' ignore it.
    ''' </summary>
    Private Function LoadParty()
        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(cs)
            con.Open()
            Dim query As String = "SELECT name, partyID FROM partymast WHERE type='Supplier' and CompID = @CompID ORDER BY Name"
            Dim cmd As New SqlClient.SqlCommand(query, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            ' With no rows the combo stays empty; a NULL name or partyID would make CStr or CInt
            ' throw during the read.
            If reader.HasRows Then
                While reader.Read()
                    With ComboBoxEdit2

                        .Properties.Items.Add(New LedList(CStr(reader("name")), CInt(reader("partyID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit1 from the return detail rows of the current company and year, so only
    ''' items that actually have returns appear. Grouping by both name and ID means an ID stored
    ''' under two spellings shows up twice, once per spelling.
    ''' </summary>
    Private Function LoadItemNames()
        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(cs)
            con.Open()
            Dim query As String = "SELECT itemname, itemID FROM purreturndetail WHERE CompID = @CompID and year = @Year GROUP BY itemname, itemid"
            Dim cmd As New SqlClient.SqlCommand(query, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' When CurAcYear is Nothing an empty string is sent instead, so the parameter always
            ' has a value.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read()
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(CStr(reader("itemname")), CInt(reader("itemID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Lists the distinct item codes with returns for the company and year; the raw values are
    ''' added (not LedList), so ComboBoxEdit3 entries carry no ID.
    ''' </summary>
    Private Sub LoadItemCodes()
        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(cs)
            con.Open()
            Dim query As String = "SELECT itemcode FROM purreturndetail WHERE CompID = @CompID and year = @Year GROUP BY itemcode"
            Dim cmd As New SqlClient.SqlCommand(query, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read()
                    With ComboBoxEdit3
                        .Properties.Items.Add(reader("itemcode"))
                    End With
                End While
            End If
        End Using
    End Sub
#End Region

#Region "CommandKEY"
    ''' <summary>
    ''' Reuses the reload toolbar handler so menu and toolbar reload behave identically.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        Call Me.ToolStripButton1.PerformClick()
    End Sub
    ''' <summary>
    ''' Tab is turned into Keys.None before reaching the base class, so Tab does not move focus
    ''' between controls; Escape closes the form the same way as the exit buttons.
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
#End Region

#Region "Report Generation"
    'quote a text value for use inside a report selection formula
    Private Function CrQuote(ByVal value As String) As String
        ' Doubles each single quote so a value stays inside the '...' literals of the selection
        ' formula, e.g. Men's Wear becomes Men''s Wear.
        Return Replace(value, "'", "''")
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Rights are looked up by this form's Name and the "RPrint" command; without them nothing
        ' is loaded or shown.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' t becomes the report's Title parameter; it stays empty if no radio combination below
        ' matches.
        Dim t As String = ""
        Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim White2Table As CrystalDecisions.CrystalReports.Engine.Table
        '*******************************************************

        If Me.RadioGroup3.SelectedIndex = 1 Then
            ' RadioGroup3 index 1 loads the detail report file from the Reports folder under the
            ' startup path.
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            cryRpt.FileName = Application.StartupPath & "\Reports\ReportPurRtnDet.rpt"

            '****************************
            'change database
            For Each White2Table In cryRpt.Database.Tables
                ' Every table in the report is repointed to the server and database from
                ' GetServerName and GetDBPathName, so the report reads the same database as the
                ' rest of the program.
                crtableLogoninfo = White2Table.LogOnInfo
                crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()

                ' Only the exact server name ".\SQLEXPRESS" uses Windows integrated security with
                ' blank credentials; any other server logs in with SQLUserName and SQLPassword.
                If crtableLogoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    crtableLogoninfo.ConnectionInfo.Password = ""
                    crtableLogoninfo.ConnectionInfo.UserID = ""
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                    crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = False
                End If

                ' The edited logon settings take effect for a table only once applied to it, so
                ' this runs inside the loop for each table.
                White2Table.ApplyLogOnInfo(crtableLogoninfo)
            Next
            '********************
            Dim MyRptFrm As RptForm = My.Forms.RptForm
            MyRptFrm.Text = "PURCHASE RETURN REPORT BILLWISE..."
            MyRptFrm.CrystalReportViewer1.ReportSource = cryRpt
            ' Filter matrix: RadioGroup2 index 0 means any supplier, index 1 the supplier in
            ' ComboBoxEdit2; RadioGroup1 index 0 means any item, 1 the name in ComboBoxEdit1, 2
            ' the code in ComboBoxEdit3. Every formula first limits company, year and an inclusive
            ' return date range.
            If Me.RadioGroup2.SelectedIndex = 0 Then
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    ' Dates are written as #MM/dd/yyyy# literals for the formula no matter what
                    ' CSDateFormat is; CSDateFormat is used only in the title text.
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    ' The item filter compares against the combo's Text, so a typed name not in
                    ' the list still filters, and it must match the stored name exactly.
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemname}='" & CrQuote(Me.ComboBoxEdit1.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemcode}='" & CrQuote(Me.ComboBoxEdit3.Text) & "'"
                End If
            ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    ' The supplier filter compares suppliername with the combo text, not partyID.
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = " {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemname}='" & CrQuote(Me.ComboBoxEdit1.Text) & "' and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = " {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemcode}='" & CrQuote(Me.ComboBoxEdit3.Text) & "' and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                End If
            End If
            ' The title text is the same in every branch; only the formula differs.
            cryRpt.SetParameterValue("Title", t)
            ' Shows the viewer; the form itself stays open so another report can be run.
            MyRptFrm.Show()
        ElseIf Me.RadioGroup3.SelectedIndex = 0 Then
            ' RadioGroup3 index 0 loads the summary report file; unlike the detail branch it
            ' switches off saved data before the tables are repointed.
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            cryRpt.FileName = Application.StartupPath & "\Reports\ReportPurRtnSum.rpt"
            'No data save with report.
            cryRpt.ReportOptions.EnableSaveDataWithReport = False
            '****************************
            'change database
            For Each White2Table In cryRpt.Database.Tables
                ' Same per-table logon rewrite as the detail branch; both copies must be changed
                ' together.
                crtableLogoninfo = White2Table.LogOnInfo
                crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()

                If crtableLogoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    crtableLogoninfo.ConnectionInfo.Password = ""
                    crtableLogoninfo.ConnectionInfo.UserID = ""
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                    crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = False
                End If

                White2Table.ApplyLogOnInfo(crtableLogoninfo)
            Next
            '********************
            Dim MyRptFrm As RptForm = My.Forms.RptForm
            ' The viewer caption differs from the detail branch, but the same viewer form is
            ' reused.
            MyRptFrm.Text = "PURCHASE RETURN REPORT ITEMWISE..."
            MyRptFrm.CrystalReportViewer1.ReportSource = cryRpt
            ' Same filter matrix as the detail branch, giving the same six formulas against the
            ' summary report.
            If Me.RadioGroup2.SelectedIndex = 0 Then
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = " {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = " {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemname}='" & CrQuote(Me.ComboBoxEdit1.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = " {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemcode}='" & CrQuote(Me.ComboBoxEdit3.Text) & "'"
                End If
            ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemname}='" & CrQuote(Me.ComboBoxEdit1.Text) & "' and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                    t = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase Return Details..."
                    MyRptFrm.CrystalReportViewer1.SelectionFormula = "  {PurReturnMain.CompID}=" & MyCompanyID & " and {PurReturnMain.Year}='" & CurAcYear & "' and {PurReturnMain.ReturnDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurReturnMain.ReturnDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurReturndetail.Itemcode}='" & CrQuote(Me.ComboBoxEdit3.Text) & "' and {PurReturnMain.suppliername}='" & CrQuote(Me.ComboBoxEdit2.Text) & "'"
                End If
            End If
            ' Passes the title to the report's "Title" parameter before the viewer is shown.
            cryRpt.SetParameterValue("Title", t)
            MyRptFrm.Show()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Focusing the item-code combo switches RadioGroup1 to index 2 (filter by code), then clears,
    ''' reloads and opens the list.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        'display the item codes into combo box of item codes
        ComboBoxEdit3.Properties.Items.Clear()
        Me.RadioGroup1.SelectedIndex = 2
        LoadItemCodes()
        Me.ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' No ID is kept for item codes; the report reads ComboBoxEdit3.Text directly.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
