' Builds the purchase order report screen: two date pickers bounded by the company's accounting
' period, three filter combos, and radio groups that pick the filter mode and the report layout.
' Focusing a combo refills its list from the database on a fresh connection and switches the
' matching radio group to that filter. The print button checks the user's print right, opens one
' of two Crystal Reports files and points every report table at the current server and database.
' It then builds a record selection formula from the dates, company, year and chosen combo text,
' and RptForm displays the result.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Windows
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration

Public Class RptPurOrder
    ''' <summary>
    ''' Set from the ItemData of the LedList chosen in ComboBoxEdit1 and ComboBoxEdit2 respectively.
    ''' </summary>
    Private ItemID As Integer, PartyID As Integer
    ''' <summary>
    ''' Close button: disposes the form, then calls MemoryManagement.FlushMemory. The toolbar
    ''' button, the Exit menu item, closing the window and the Escape key all take this same
    ''' two-step path.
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

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reload rebuilds the whole screen. It disposes the container and every control, and
        ' re-runs InitializeComponent, which reassigns the WithEvents fields so the Handles
        ' clauses rewire. LoadDefault then reapplies the date limits. The combo lists come back
        ' empty, while ItemID and PartyID keep their last values.
        components.Dispose()
        ' Disposing a control removes it from the form's Controls collection, so the count drops
        ' on each pass and index 0 always names the next remaining control; the loop ends when
        ' none are left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' Needed after InitializeComponent because that call builds new DateEdit controls, and
        ' only LoadDefault applies the company period limits and starting date to them.
        LoadDefault()
        DateEdit1.Focus()
    End Sub

    Private Sub RptPurOrder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Load and the reload button share LoadDefault, so both start from the same date limits.
    ''' </summary>
    Private Sub RptPurOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDefault()
    End Sub

    ''' <summary>
    ''' Declared as a Function but always returns Nothing, and callers ignore the result. Both
    ''' pickers are clamped to CSFromDate through CSToDate and both start on CSLastDate, so the
    ''' first report range covers that single day until the user widens it.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = GeneralSetting.FText("Purchase Order Report")
        DateEdit1.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit1.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit2.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit2.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit1.DateTime = CompSetModule.CSLastDate
        DateEdit2.DateTime = CompSetModule.CSLastDate
        Return Nothing
    End Function

    ''' <summary>
    ''' Each focus rebuilds the list from scratch, so rows added elsewhere appear without reopening
    ''' the form. Focusing also moves RadioGroup1 to index 1, the item-name filter, before the popup
    ''' opens.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()

        LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Clearing the list, or typing text that matches no entry, leaves SelectedIndex at -1; the
        ' guard keeps that value from being used as a list index.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList objects built in LoadItemNames, so the cast holds as long as only that
        ' method fills this combo.
        Dim _row As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        ItemID = _row.ItemData
    End Sub

    ''' <summary>
    ''' Same pattern as ComboBoxEdit1: RadioGroup2 moves to index 1, the supplier filter, and the
    ''' supplier list is rebuilt on every focus.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()

        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim _row As LedList = CType(ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex), LedList)
        PartyID = _row.ItemData
    End Sub
    ''' <summary>
    ''' Adds one LedList per partymast row of type 'Supplier' for the current company, sorted by
    ''' name, with the name as text and partyID as ItemData. The caller clears the list first, or
    ''' entries would repeat. The Using block closes the connection even if the query throws.
    ''' </summary>
    Private Function LoadParty()
        Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(strConn)
            myConnection.Open()
            Dim myReader As SqlDataReader

            Dim mySql As String = "SELECT name, partyID FROM partymast WHERE type='Supplier' and CompID =@CompID ORDER BY Name"
            Dim myCommand As New SqlCommand(mySql, myConnection)
            myCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)

            myReader = myCommand.ExecuteReader()
            ' With no rows the combo stays empty and nothing else happens.
            If myReader.HasRows Then
                While myReader.Read()
                    With ComboBoxEdit2
                        .Properties.Items.Add(New LedList(CStr(myReader("name")), CInt(myReader("partyID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Lists the item name and id pairs that appear on purchase order detail rows for the current
    ''' company and accounting year. GROUP BY collapses repeated lines of the same item into one
    ''' entry; with no ORDER BY the list comes back in whatever order the server returns.
    ''' </summary>
    Private Function LoadItemNames()
        Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(strConn)
            myConnection.Open()
            Dim myReader As SqlDataReader

            Dim mySql As String = "SELECT itemname, itemID FROM purorderdetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim myCommand As New SqlCommand(mySql, myConnection)
            myCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' When CurAcYear is Nothing, If passes an empty string instead, so the parameter still
            ' carries a value.
            myCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))

            myReader = myCommand.ExecuteReader()
            If myReader.HasRows Then
                While myReader.Read()
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(CStr(myReader("itemname")), CInt(myReader("itemID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit3 with the distinct item codes on this company's purchase order details
    ''' for the current year. Unlike the other loaders it clears the list itself and adds the raw
    ''' column value rather than a LedList, so a ComboBoxEdit3 selection carries no id.
    ''' </summary>
    Private Sub LoadItemCodes()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(strConn)
            myConnection.Open()
            Dim myReader As SqlDataReader

            Dim mySql As String = "SELECT itemcode FROM purorderdetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim myCommand As New SqlCommand(mySql, myConnection)
            myCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            myCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))

            myReader = myCommand.ExecuteReader()
            If myReader.HasRows Then
                While myReader.Read()
                    With ComboBoxEdit3
                        .Properties.Items.Add(myReader("itemcode"))
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar reload, so both paths share one rebuild routine.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the base handler never moves focus on
    ''' Tab. Escape disposes the form and flushes memory, the same as the close buttons.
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

    ''' <summary>
    ''' Escapes text for a single-quoted Crystal formula literal by doubling each apostrophe: the
    ''' combo text A'B becomes A''B, so the quote ends neither the string nor the formula. Every
    ''' combo value placed in a formula goes through here.
    ''' </summary>
    Private Shared Function FormulaText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' RadioGroup3 picks the file: index 1 opens ReportPurOrdDet.rpt captioned billwise, index 0
    ''' opens ReportPurOrdSum.rpt captioned itemwise. In each, RadioGroup2 index 0 adds no supplier
    ''' filter and 1 adds the ComboBoxEdit2 name; RadioGroup1 index 0 adds no item filter, 1 matches
    ''' the ComboBoxEdit1 item name and 2 matches the ComboBoxEdit3 item code.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim Title As String = ""
        ' Without the RPrint right for this form's Name, a message box shows and no report is
        ' opened.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' If RadioGroup3 has any index other than 0 or 1, neither branch runs and the click does
        ' nothing.
        If RadioGroup3.SelectedIndex = 1 Then
            Dim report As ReportDocument = New ReportDocument
            report.FileName = Application.StartupPath & "\Reports\ReportPurOrdDet.rpt"
            Dim oTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim logOnInfo As TableLogOnInfo
            ' Each table's logon info is rewritten with the server and database from CompSetModule
            ' and applied back, so the report reads the current company database rather than the
            ' connection stored in the .rpt file.
            For Each oTable In report.Database.Tables
                logOnInfo = oTable.LogOnInfo
                logOnInfo.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                logOnInfo.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()
                ' A server named .\SQLEXPRESS is reached with Windows authentication and blank
                ' credentials; any other server name uses the SQL user name and password from
                ' CompSetModule.
                If logOnInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    logOnInfo.ConnectionInfo.Password = ""
                    logOnInfo.ConnectionInfo.UserID = ""
                    logOnInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    logOnInfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                    logOnInfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    logOnInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                oTable.ApplyLogOnInfo(logOnInfo)
            Next
            With RptForm
                .Text = "PURCHASE ORDER REPORT BILLWISE..."
                .CrystalReportViewer1.ReportSource = report
                ' If RadioGroup2 or RadioGroup1 sits outside the handled indices, no branch sets
                ' the formula and Title stays empty, yet the report is still shown.
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        ' Every formula shares this base: CompID unquoted as a number, Year as a
                        ' quoted string, and the date range as #-wrapped literals in month-first
                        ' MM/dd/yyyy, with both ends inclusive. The title uses CSDateFormat for
                        ' display, while the formula keeps the fixed pattern whatever the display
                        ' format.
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        ' The item name match is exact text equality, so typed text that differs
                        ' from the stored name selects no records.
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        ' The item code filter reads ComboBoxEdit3's text, the only place that
                        ' combo's choice is used.
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        ' The supplier filter compares PurBillMain.suppliername with the combo
                        ' text, not with PartyID.
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        ' Both filters are joined with and, so a record must match the item name
                        ' and the supplier name at once.
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    End If
                End If
                ' Title is a report parameter; every branch builds the same wording, so only the
                ' two dates change what it says.
                report.SetParameterValue("Title", Title)
                ' Show opens the viewer modelessly, so this form stays usable while the report is
                ' open.
                .Show()
            End With
        ElseIf RadioGroup3.SelectedIndex = 0 Then
            ' The summary path repeats the detail path with a different .rpt file and caption; a
            ' change to one branch's formulas has to be copied to the other to keep both layouts
            ' filtering alike.
            Dim report As ReportDocument = New ReportDocument
            report.FileName = Application.StartupPath & "\Reports\ReportPurOrdSum.rpt"
            ' Turning off saved data keeps the report from reusing rows cached in the file, so it
            ' queries the database with the formula set below.
            report.ReportOptions.EnableSaveDataWithReport = False
            Dim oTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim logOnInfo As TableLogOnInfo
            For Each oTable In report.Database.Tables
                logOnInfo = oTable.LogOnInfo
                logOnInfo.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                logOnInfo.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()
                If logOnInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    logOnInfo.ConnectionInfo.Password = ""
                    logOnInfo.ConnectionInfo.UserID = ""
                    logOnInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    logOnInfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                    logOnInfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    logOnInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                oTable.ApplyLogOnInfo(logOnInfo)
            Next
            With RptForm
                .Text = "PURCHASE ORDER REPORT ITEMWISE..."
                .CrystalReportViewer1.ReportSource = report
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        Title = "From " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & " Purchase Order Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {PurBillMain.Year}='" & CompSetModule.CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {Purbilldetail.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {Purbillmain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    End If
                End If
                report.SetParameterValue("Title", Title)
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two combos, the list here is loaded before RadioGroup1 switches to index 2,
    ''' the item code filter.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()

        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
