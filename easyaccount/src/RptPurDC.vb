' Lets the user choose a date range, an optional item filter (by name or by code) and an optional
' supplier filter, then opens a Crystal Reports purchase delivery challan report, in detail or
' summary layout, in the shared RptForm viewer. The three filter combos are filled from the
' database only when they get focus, and focusing one also switches its radio group to the
' matching filter. On print, the radio groups pick one hard-wired selection formula. Each report
' table's logon is pointed at the configured server and database. Every exit path disposes the
' form and then calls FlushMemory.
Imports System.Data.SqlClient
Imports easyaccount.MemoryManagement
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration

''' <summary>
''' Form state is limited to the two IDs below; everything the report needs is read from the
''' controls at print time.
''' </summary>
Public Class RptPurDC
    ''' <summary>
    ''' Holds the ItemData of the item name last picked in ComboBoxEdit1, and stays 0 until a pick
    ''' is made.
    ''' </summary>
    Dim ItemID As Integer
    ''' <summary>
    ''' Holds the ItemData of the supplier last picked in ComboBoxEdit2, and stays 0 until a pick is
    ''' made.
    ''' </summary>
    Dim PartyID As Integer

#Region "Exit Form"
    ''' <summary>
    ''' The close button, the toolbar exit and the menu exit share one body: dispose the form first,
    ''' then call FlushMemory.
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
#End Region

#Region "Reload Form"
    ''' <summary>
    ''' Rebuilds the form in place, giving the same result as closing and reopening it: the designer
    ''' component container and every child control are disposed, the designer layout is recreated,
    ''' and the date defaults are applied again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Always takes index 0 because disposing a WinForms control removes it from its parent's
        ' Controls collection, so Count shrinks on each pass; without that removal the loop would
        ' never end.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' Needed after InitializeComponent because the freshly created date editors have neither
        ' the company period limits nor the default date.
        LoadDefault()
        DateEdit1.Focus()
    End Sub
#End Region

#Region "Form Load"
    ''' <summary>
    ''' Closing through the window frame ends the same way as the explicit exit handlers.
    ''' </summary>
    Private Sub RptPurDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Call FlushMemory()
    End Sub
    Private Sub RptPurDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefault()
    End Sub

    ''' <summary>
    ''' Captions the window through FText and clamps both date editors to the CSFromDate..CSToDate
    ''' period. It returns Nothing, and callers ignore the result.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = FText("Purchase Delivery Challan Report")

        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate

        ' Start and end both get CSLastDate, so the default report range is that single day.
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        Return Nothing
    End Function
#End Region

#Region "Item Name Reference Events"
    ''' <summary>
    ''' Entering the item name combo selects filter option 1 (by item name) in RadioGroup1, so the
    ''' report then filters on this combo's text. The list is cleared first because LoadItemNames
    ''' only appends, and each focus would otherwise add duplicates.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after the list is cleared on
        ' focus, so ItemID keeps its previous value in that case.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' The items are LedList objects added by LoadItemNames, and ItemData carries the itemID
        ' column.
        Dim selname As LedList = ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex)
        ItemID = selname.ItemData
    End Sub
#End Region

#Region "Supplier Name Reference Events"
    ''' <summary>
    ''' Same pattern as the item combo: focusing the supplier combo selects RadioGroup2 option 1
    ''' (filter by supplier), then reloads and opens the list.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList entries built by LoadParty, and ItemData carries partyID.
        Dim selname As LedList = ComboBoxEdit2.Properties.Items.Item(ComboBoxEdit2.SelectedIndex)
        PartyID = selname.ItemData
    End Sub
#End Region

#Region "Load Combo"
    ''' <summary>
    ''' Appends one LedList per supplier of the current company, sorted by name. It does not clear
    ''' the list, so the caller must clear it first.
    ''' </summary>
    Private Function LoadParty()
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(connStr)
            conn.Open()

            ' Only rows whose type is exactly Supplier are listed. CompID is bound as a parameter,
            ' passed as a string.
            Dim str As String = "SELECT name, partyID FROM partymast WHERE type='Supplier' and CompID =@CompID ORDER BY Name"
            Dim sqlCmd As New SqlCommand(str, conn)
            sqlCmd.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            Dim sdr As SqlDataReader = sqlCmd.ExecuteReader()
            ' With no rows the loop is skipped and the combo stays empty. The reader is released
            ' when the Using block disposes the connection.
            If sdr.HasRows Then
                While sdr.Read()
                    With ComboBoxEdit2
                        .Properties.Items.Add(New LedList(CStr(sdr("name")), CInt(sdr("partyID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists only items that actually appear on purchase delivery challan detail rows for the
    ''' current company and accounting year, not the whole item master. Like LoadParty, it appends
    ''' without clearing.
    ''' </summary>
    Private Function LoadItemNames()
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(connStr)
            conn.Open()

            ' GROUP BY on both columns gives one entry per distinct name and ID pair, so one name
            ' stored under two IDs shows twice.
            Dim str As String = "SELECT itemname, itemID FROM purdcdetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim sqlCmd As New SqlCommand(str, conn)
            sqlCmd.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            sqlCmd.Parameters.AddWithValue("@Year", CStr(CurAcYear))
            Dim sdr As SqlDataReader = sqlCmd.ExecuteReader()
            If sdr.HasRows Then
                While sdr.Read()
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(CStr(sdr("itemname")), CInt(sdr("itemID"))))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike the other loaders, this one clears its own list before loading, so it is correct even
    ''' when called without the caller clearing first.
    ''' </summary>
    Private Function LoadItemCodes()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(connStr)
            conn.Open()

            Dim str As String = "SELECT itemcode FROM purdcdetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim sqlCmd As New SqlCommand(str, conn)
            sqlCmd.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            sqlCmd.Parameters.AddWithValue("@Year", CStr(CurAcYear))
            Dim sdr As SqlDataReader = sqlCmd.ExecuteReader()
            If sdr.HasRows Then
                While sdr.Read()
                    With ComboBoxEdit3
                        ' Codes are added as raw column values rather than LedList entries, so no
                        ' ID travels with them; the report filters on the code text.
                        .Properties.Items.Add(sdr("itemcode"))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

#End Region

#Region "Call from MenuBar"
    ''' <summary>
    ''' Uses PerformClick so the menu and the toolbar reload share one code path.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
#End Region

#Region "Key Preview"
    ''' <summary>
    ''' Runs before the focused control sees dialog keys.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Turning Tab into None before calling the base class means Tab never triggers the
            ' form's default focus navigation.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then '  To close the form when Press Esc
            ' Escape closes the form the same way the exit buttons do.
            Me.Dispose()
            Call FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)

    End Function


#End Region

    'Quotes a value for use inside a single-quoted report formula string
    Private Function FormulaText(ByVal value As String) As String
        ' Doubling each single quote keeps the value inside one formula string literal; for
        ' example Men's Wear becomes Men''s Wear, so the apostrophe does not end the quoted text
        ' early.
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Prints the report. RadioGroup3 picks the layout (1 is the per-challan detail file, 0 is the
    ''' summary file), RadioGroup2 picks all suppliers (0) or one supplier (1), and RadioGroup1
    ''' picks no item filter (0), item name (1) or item code (2), giving six formulas per layout.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The right is looked up by this form's Name with the RPrint key. Without it, nothing is
        ' built.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' Stays empty if a radio group holds an index not handled below, and the report Title
        ' parameter is then blank.
        Dim ReportHead As String = ""
        'DCwise Report
        If RadioGroup3.SelectedIndex = 1 Then
            Dim crd As New ReportDocument

            ' The report file is resolved relative to the executable's folder, so a Reports
            ' subfolder must sit beside it.
            crd.FileName = Application.StartupPath & "\Reports\ReportPurDCDet.rpt"

            Dim tabs As CrystalDecisions.CrystalReports.Engine.Table
            ' Each table's stored logon is overwritten, so the report reads from the server and
            ' database the application is configured for, not from those saved in the file.
            For Each tabs In crd.Database.Tables

                Dim tableLogInInfo As CrystalDecisions.Shared.TableLogOnInfo
                tableLogInInfo = tabs.LogOnInfo

                tableLogInInfo.ConnectionInfo.ServerName = GetServerName()
                tableLogInInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                ' An exact text match: only the local SQLEXPRESS instance uses Windows integrated
                ' security with blank credentials, and any other server name uses the SQL login
                ' and password.
                If tableLogInInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tableLogInInfo.ConnectionInfo.Password = ""
                    tableLogInInfo.ConnectionInfo.UserID = ""
                    tableLogInInfo.ConnectionInfo.IntegratedSecurity = True

                Else
                    tableLogInInfo.ConnectionInfo.Password = SQLPassword
                    tableLogInInfo.ConnectionInfo.UserID = SQLUserName
                    tableLogInInfo.ConnectionInfo.IntegratedSecurity = False
                End If

                ' Writes the edited connection settings back to this table; editing the LogOnInfo
                ' copy alone is not enough.
                tabs.ApplyLogOnInfo(tableLogInInfo)

            Next

            ' RptForm is the shared viewer form, so each print replaces its report source and
            ' selection formula.
            With RptForm
                .Text = "PURCHASE DC REPORT BILLWISE..."
                .CrystalReportViewer1.ReportSource = crd

                'Report Based on Date And Radio Button 1
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ' The heading uses the user-facing CSDateFormat, while the formula below
                        ' always uses month-first MM/dd/yyyy inside # literals, independent of
                        ' that setting.
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' Every formula starts with company, accounting year and an inclusive date
                        ' range on DCRefDate. For example, the 5th of March is written as
                        ' #03/05/...#, with the month first.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' Filters on the item name text in the combo rather than on ItemID, so a
                        ' typed name that matches no list entry still goes into the formula.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' The item code comes from ComboBoxEdit3's text, escaped the same way.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' Supplier filtering compares the supplier name stored on the challan
                        ' header with the combo text, not PartyID.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' Item name and supplier filters combine with and, so both must match.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        ' Item code and supplier filters combine with and, so both must match.
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    End If
                End If

                'Send the Parameter Value to Crystal Report
                crd.SetParameterValue("Title", ReportHead)
                ' Shown only after the formula and the Title parameter are set, so the first
                ' render already uses them.
                .Show()

            End With

            'ItemWise Report
        ElseIf RadioGroup3.SelectedIndex = 0 Then
            Dim crd As New ReportDocument

            ' The summary layout uses a different report file but the same table logon handling.
            crd.FileName = Application.StartupPath & "\Reports\ReportPurDCSum.rpt"
            ' Only the summary layout turns this off, so that layout does not save fetched data
            ' with the report.
            crd.ReportOptions.EnableSaveDataWithReport = False

            Dim tabs As CrystalDecisions.CrystalReports.Engine.Table
            For Each tabs In crd.Database.Tables

                Dim tableLogInInfo As CrystalDecisions.Shared.TableLogOnInfo
                tableLogInInfo = tabs.LogOnInfo

                tableLogInInfo.ConnectionInfo.ServerName = GetServerName()
                tableLogInInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                If tableLogInInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tableLogInInfo.ConnectionInfo.Password = ""
                    tableLogInInfo.ConnectionInfo.UserID = ""
                    tableLogInInfo.ConnectionInfo.IntegratedSecurity = True

                Else
                    tableLogInInfo.ConnectionInfo.Password = SQLPassword
                    tableLogInInfo.ConnectionInfo.UserID = SQLUserName
                    tableLogInInfo.ConnectionInfo.IntegratedSecurity = False
                End If

                tabs.ApplyLogOnInfo(tableLogInInfo)

            Next

            ' The filter tree below repeats the detail branch formula for formula, so any change
            ' to one layout's filters must be made in both.
            With RptForm
                .Text = "PURCHASE DC REPORT ITEMWISE..."
                .CrystalReportViewer1.ReportSource = crd

                'Report Based on Date And Radio Button 1
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportHead = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Purchase DC Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PurDCMain.CompID}=" & MyCompanyID & " and {PurDCMain.Year}='" & CurAcYear & "' and {PurDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PurDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {PurDCMain.suppliername}='" & FormulaText(ComboBoxEdit2.Text) & "'"
                    End If
                End If

                'Send the Parameter Value to Crystal Report
                crd.SetParameterValue("Title", ReportHead)
                .Show()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Focusing the item code combo switches RadioGroup1 to option 2 (filter by item code), then
    ''' reloads and opens the code list.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
