' Builds purchase and sales VAT reports for a date range and shows them one after another in the
' shared RptForm viewer. On load, LoadSetting limits both date pickers to the CSFromDate–CSToDate
' span. Picking purchase or sales in RadioGroup1 fills the party combo through LoadParty, and each
' combo change stores the party's ID in PartyID. SimpleButton1 first checks the print right. It
' then loads one ReportDocument, points every table at the configured server, sets a Crystal
' selection formula and the Title parameter, and shows it modally. It repeats this with the next
' .rpt file on the same document. Every close path disposes the form, and all but SimpleButton2
' then call MemoryManagement.FlushMemory.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration

Public Class RptInvVAT
    ''' <summary>
    ''' Set from the selected combo item's ItemData whenever the party selection changes. The report
    ''' formulas below filter by the party's name text, not by this value.
    ''' </summary>
    Dim PartyID As Integer

    ''' <summary>
    ''' Disposes the form, then calls MemoryManagement.FlushMemory. FormClosing, the Exit menu item
    ''' and the Escape key use the same pair of calls.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RptInvVAT_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Delegates to ToolStripButton1 so that the menu and the toolbar run the same in-place
    ''' rebuild.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Resets the form by tearing down every control and re-running InitializeComponent, so all
    ''' inputs go back to their designer defaults. The title and date limits are then applied again
    ''' by hand because the Load event is not raised a second time.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so the loop keeps
        ' disposing index 0 until the collection is empty. A For Each over the same collection
        ' would skip controls as the collection shrank.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        ' Leaves the collection empty before InitializeComponent adds fresh controls.
        Me.Controls.Clear()
        Call InitializeComponent()
        Me.Text = FText("Purchase && Sales VAT Report")
        LoadSetting()
        ' After a rebuild the start date is focused, ready for a new range.
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Disposes without calling FlushMemory, unlike the other close paths.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub

    Private Sub RptInvVAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Purchase && Sales VAT Report")
        LoadSetting()
    End Sub

    ''' <summary>
    ''' Bounds both pickers to the CSFromDate–CSToDate span and defaults the start to its first day
    ''' and the end to its last day, so the initial range covers the whole span. It is declared
    ''' without a return type, so it returns Object; it returns Nothing and callers ignore the
    ''' result.
    ''' </summary>
    Private Function LoadSetting()
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSFromDate

        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.DateTime = CSToDate
        Return Nothing
    End Function

    ''' <summary>
    ''' Turns Tab into Keys.None before handing it to the base class, so Tab does not move focus
    ''' through the form's default dialog-key handling. Escape closes the form like the close
    ''' buttons do. All other keys pass through unchanged.
    ''' </summary>
    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' After the right check, RadioGroup1 picks the set of reports. Index 0 shows four in turn:
    ''' purchase VAT, sales VAT, sales exempt, then purchase exempt. Index 1 shows purchase VAT then
    ''' purchase exempt, and index 2 shows sales VAT then sales exempt. Each report opens modally,
    ''' so the next one is built only after the viewer closes. CheckEdit1 swaps the VAT layouts for
    ''' their "P" variants.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' HaveRight is asked with this form's Name and "RPrint". A False result stops here, before
        ' any report file is loaded.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim TitleText As String = ""
        If RadioGroup1.SelectedIndex = 0 Then
            ' A single ReportDocument is reused for all four reports. Each new FileName loads a
            ' different layout, so the logon info, selection formula and Title parameter are
            ' reapplied after every FileName change. That is why each block repeats the table
            ' loop.
            Dim VATReport As New ReportDocument
            Dim tabPur, tabSal, tabSalEx, tabPurEx As Table
            Dim tliPur, tliSal, tliSalEx, tliPurEx As TableLogOnInfo
            ' Both layouts receive the same selection formula, so each must expose the PurBillSub
            ' and PurBillMain fields it names.
            If CheckEdit1.Checked = True Then
                VATReport.FileName = Application.StartupPath & "\Reports\PurVATP.rpt"
            Else
                VATReport.FileName = Application.StartupPath & "\Reports\PurVAT.rpt"
            End If
            ' Turning off saved data makes the viewer fetch rows from the database instead of
            ' using any data stored inside the .rpt file.
            VATReport.ReportOptions.EnableSaveDataWithReport = False
            ' For every table, the server and database come from GetServerName and GetDBPathName.
            ' When the server name is exactly ".\SQLEXPRESS", the table uses Windows integrated
            ' security with blank credentials. Any other server uses the SQLUserName and
            ' SQLPassword login.
            For Each tabPur In VATReport.Database.Tables
                tliPur = tabPur.LogOnInfo
                tliPur.ConnectionInfo.ServerName = GetServerName()
                tliPur.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliPur.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliPur.ConnectionInfo.Password = ""
                    tliPur.ConnectionInfo.UserID = ""
                    tliPur.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliPur.ConnectionInfo.Password = SQLPassword
                    tliPur.ConnectionInfo.UserID = SQLUserName
                    tliPur.ConnectionInfo.IntegratedSecurity = False
                End If
                ' Edits to the TableLogOnInfo only take effect once applied back to the table.
                ' Each table is applied separately because a report can join several.
                tabPur.ApplyLogOnInfo(tliPur)
            Next
            With RptForm
                ' The window caption uses the default DateTime string conversion, while the Title
                ' parameter below uses CSDateFormat, so the two can show the range differently.
                .Text = "PURCHASE VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = VATReport
                TitleText = "ALL PARTY PURCHASE VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                ' Crystal record-selection syntax. It keeps lines whose tax type is CST or VAT
                ' with a positive TaxPer, for company MyCompanyID and year CurAcYear (compared as
                ' a quoted string), with bill dates between both pickers inclusive. The dates go
                ' into #…# literals as MM/dd/yyyy, independent of CSDateFormat. For example, the
                ' 5th of March becomes #03/05/ followed by the four-digit year and #.
                .CrystalReportViewer1.SelectionFormula = " ({PurBillSub.Taxtype}='CST' Or {PurBillSub.Taxtype}='VAT') and {PurBillSub.TaxPer}>0 and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                ' Title is set after the file is loaded and before ShowDialog, so the viewer has
                ' the value and does not prompt for the parameter.
                VATReport.SetParameterValue("Title", TitleText)
                ' RptForm is used as a form's default instance, so every report here goes through
                ' the same viewer form. ShowDialog blocks until the user closes it.
                .ShowDialog()
            End With
            '---------------.........Sales VAT.........---------------------
            If CheckEdit1.Checked = True Then
                VATReport.FileName = Application.StartupPath & "\Reports\SalesVATP.rpt"
            Else
                VATReport.FileName = Application.StartupPath & "\Reports\SalesVAT.rpt"
            End If
            VATReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabSal In VATReport.Database.Tables
                tliSal = tabSal.LogOnInfo
                tliSal.ConnectionInfo.ServerName = GetServerName()
                tliSal.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliSal.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliSal.ConnectionInfo.Password = ""
                    tliSal.ConnectionInfo.UserID = ""
                    tliSal.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliSal.ConnectionInfo.Password = SQLPassword
                    tliSal.ConnectionInfo.UserID = SQLUserName
                    tliSal.ConnectionInfo.IntegratedSecurity = False
                End If
                tabSal.ApplyLogOnInfo(tliSal)
            Next
            With RptForm
                .Text = "SALES VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = VATReport
                TitleText = "ALL PARTY SALES VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                .CrystalReportViewer1.SelectionFormula = " ({SalesBillSub.Taxtype}='CST' OR {SalesBillSub.Taxtype}='VAT') and {SalesBillSub.TaxPer}>0 and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                VATReport.SetParameterValue("Title", TitleText)
                .ShowDialog()
            End With
            '---------------.........Sales VAT Exempt.........---------------------
            VATReport.FileName = Application.StartupPath & "\Reports\SalesVATEx.rpt"
            ' The exempt layout has no "P" variant. Its formula filters on the detail table's
            ' Dutytype being 'EXEMPT' and applies no tax type or rate condition.
            VATReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabSalEx In VATReport.Database.Tables
                tliSalEx = tabSalEx.LogOnInfo
                tliSalEx.ConnectionInfo.ServerName = GetServerName()
                tliSalEx.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliSalEx.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliSalEx.ConnectionInfo.Password = ""
                    tliSalEx.ConnectionInfo.UserID = ""
                    tliSalEx.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliSalEx.ConnectionInfo.Password = SQLPassword
                    tliSalEx.ConnectionInfo.UserID = SQLUserName
                    tliSalEx.ConnectionInfo.IntegratedSecurity = False
                End If
                tabSalEx.ApplyLogOnInfo(tliSalEx)
            Next
            With RptForm
                .Text = "SALES EXEMPT VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = VATReport
                TitleText = "ALL PARTY SALES EXEMPT VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                .CrystalReportViewer1.SelectionFormula = " {SalesBillDetail.Dutytype}='EXEMPT' and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                VATReport.SetParameterValue("Title", TitleText)
                .ShowDialog()
            End With
            '---------------.........Purchase VAT Exempt.........---------------------
            VATReport.FileName = Application.StartupPath & "\Reports\PurVATEx.rpt"
            ' The date field in this formula is PurBillMain.PurchaseDate, whereas the purchase VAT
            ' formulas use PurBillMain.PurBillDate.
            VATReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabPurEx In VATReport.Database.Tables
                tliPurEx = tabPurEx.LogOnInfo
                tliPurEx.ConnectionInfo.ServerName = GetServerName()
                tliPurEx.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliPurEx.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliPurEx.ConnectionInfo.Password = ""
                    tliPurEx.ConnectionInfo.UserID = ""
                    tliPurEx.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliPurEx.ConnectionInfo.Password = SQLPassword
                    tliPurEx.ConnectionInfo.UserID = SQLUserName
                    tliPurEx.ConnectionInfo.IntegratedSecurity = False
                End If
                tabPurEx.ApplyLogOnInfo(tliPurEx)
            Next
            With RptForm
                .Text = "PURCHASE EXEMPT VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = VATReport
                TitleText = "ALL PARTY PURCHASE EXEMPT VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                .CrystalReportViewer1.SelectionFormula = " {PurBillDetail.Dutytype}='EXEMPT' and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurchaseDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurchaseDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                VATReport.SetParameterValue("Title", TitleText)
                .ShowDialog()
            End With
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            '---------------.........Purchase VAT.........---------------------
            Dim PurReport As New ReportDocument
            ' Purchase-only branch. The table loop runs once for the VAT layout here and again
            ' after the exempt layout is loaded further down.
            Dim tabPur, tabPurEx As Table
            Dim tliPur, tliPurEx As TableLogOnInfo
            If CheckEdit1.Checked = True Then
                PurReport.FileName = Application.StartupPath & "\Reports\PurVATP.rpt"
            Else
                PurReport.FileName = Application.StartupPath & "\Reports\PurVAT.rpt"
            End If
            PurReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabPur In PurReport.Database.Tables
                tliPur = tabPur.LogOnInfo
                tliPur.ConnectionInfo.ServerName = GetServerName()
                tliPur.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliPur.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliPur.ConnectionInfo.Password = ""
                    tliPur.ConnectionInfo.UserID = ""
                    tliPur.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliPur.ConnectionInfo.Password = SQLPassword
                    tliPur.ConnectionInfo.UserID = SQLUserName
                    tliPur.ConnectionInfo.IntegratedSecurity = False
                End If
                tabPur.ApplyLogOnInfo(tliPur)
            Next
            ' RadioGroup2 index 0 shows all parties, and index 1 shows one party. Any other index
            ' shows no VAT report, but the exempt report after this block still appears.
            If RadioGroup2.SelectedIndex = 0 Then
                With RptForm
                    .Text = "PURCHASE VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                    .CrystalReportViewer1.ReportSource = PurReport
                    TitleText = "ALL PARTY PURCHASE VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                    .CrystalReportViewer1.SelectionFormula = " ({PurBillSub.Taxtype}='CST' Or {PurBillSub.Taxtype}='VAT') and {PurBillSub.TaxPer}>0 and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    PurReport.SetParameterValue("Title", TitleText)
                    .ShowDialog()
                End With
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                ' An empty party text falls back to the same all-party report as index 0.
                If ComboBoxEdit1.Text <> "" Then
                    With RptForm
                        .Text = "PURCHASE VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                        .CrystalReportViewer1.ReportSource = PurReport
                        ' The title embeds the raw combo text because it is a parameter value, not
                        ' part of the formula.
                        TitleText = ComboBoxEdit1.Text & " PARTY PURCHASE VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                        ' Suppliername is compared with the combo text. Single quotes are doubled
                        ' so the name stays inside the Crystal string literal; for example, A'B
                        ' becomes 'A''B'.
                        .CrystalReportViewer1.SelectionFormula = " ({PurBillSub.Taxtype}='CST' Or {PurBillSub.Taxtype}='VAT') and {PurBillSub.TaxPer}>0 and {PurBillMain.Suppliername}='" & Replace(ComboBoxEdit1.Text, "'", "''") & "' and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                        PurReport.SetParameterValue("Title", TitleText)
                        .ShowDialog()
                    End With
                Else
                    With RptForm
                        .Text = "PURCHASE VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                        .CrystalReportViewer1.ReportSource = PurReport
                        TitleText = "ALL PARTY PURCHASE VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                        .CrystalReportViewer1.SelectionFormula = " ({PurBillSub.Taxtype}='CST' Or {PurBillSub.Taxtype}='VAT') and {PurBillSub.TaxPer}>0 and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurBillDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurBillDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                        PurReport.SetParameterValue("Title", TitleText)
                        .ShowDialog()
                    End With
                End If
            End If
            '---------------.........Purchase VAT Exempt.........---------------------
            PurReport.FileName = Application.StartupPath & "\Reports\PurVATEx.rpt"
            ' The purchase exempt report always covers all parties: its formula has no party
            ' condition, whatever RadioGroup2 holds.
            PurReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabPurEx In PurReport.Database.Tables
                tliPurEx = tabPurEx.LogOnInfo
                tliPurEx.ConnectionInfo.ServerName = GetServerName()
                tliPurEx.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliPurEx.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliPurEx.ConnectionInfo.Password = ""
                    tliPurEx.ConnectionInfo.UserID = ""
                    tliPurEx.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliPurEx.ConnectionInfo.Password = SQLPassword
                    tliPurEx.ConnectionInfo.UserID = SQLUserName
                    tliPurEx.ConnectionInfo.IntegratedSecurity = False
                End If
                tabPurEx.ApplyLogOnInfo(tliPurEx)
            Next
            With RptForm
                .Text = "PURCHASE EXEMPT VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = PurReport
                TitleText = "ALL PARTY PURCHASE EXEMPT VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                .CrystalReportViewer1.SelectionFormula = " {PurBillDetail.Dutytype}='EXEMPT' and {PurBillMain.CompID}=" & MyCompanyID & " and {PurBillMain.Year}='" & CurAcYear & "' and {PurBillMain.PurchaseDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PurBillMain.PurchaseDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                PurReport.SetParameterValue("Title", TitleText)
                .ShowDialog()
            End With
        ElseIf RadioGroup1.SelectedIndex = 2 Then
            '---------------.........Sales VAT.........---------------------
            Dim SalReport As New ReportDocument
            ' Sales-only branch, parallel to the purchase branch. It uses the SalesVAT or
            ' SalesVATP layout, then SalesVATEx.
            Dim tabSal, tabSalEx As Table
            Dim tliSal, tliSalEx As TableLogOnInfo
            If CheckEdit1.Checked = True Then
                SalReport.FileName = Application.StartupPath & "\Reports\SalesVATP.rpt"
            Else
                SalReport.FileName = Application.StartupPath & "\Reports\SalesVAT.rpt"
            End If
            SalReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabSal In SalReport.Database.Tables
                tliSal = tabSal.LogOnInfo
                tliSal.ConnectionInfo.ServerName = GetServerName()
                tliSal.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliSal.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliSal.ConnectionInfo.Password = ""
                    tliSal.ConnectionInfo.UserID = ""
                    tliSal.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliSal.ConnectionInfo.Password = SQLPassword
                    tliSal.ConnectionInfo.UserID = SQLUserName
                    tliSal.ConnectionInfo.IntegratedSecurity = False
                End If
                tabSal.ApplyLogOnInfo(tliSal)
            Next
            ' The same RadioGroup2 rules apply here as in the purchase branch: index 0 shows all
            ' parties, index 1 shows one party or falls back to all, and any other index skips
            ' straight to the exempt report.
            If RadioGroup2.SelectedIndex = 0 Then
                With RptForm
                    .Text = "SALES VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                    .CrystalReportViewer1.ReportSource = SalReport
                    TitleText = "ALL PARTY SALES VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                    .CrystalReportViewer1.SelectionFormula = " ({SalesBillSub.Taxtype}='CST' OR {SalesBillSub.Taxtype}='VAT') and {SalesBillSub.TaxPer}>0 and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    SalReport.SetParameterValue("Title", TitleText)
                    .ShowDialog()
                End With
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                If ComboBoxEdit1.Text <> "" Then
                    With RptForm
                        .Text = "SALES VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                        .CrystalReportViewer1.ReportSource = SalReport
                        TitleText = ComboBoxEdit1.Text & " PARTY SALES VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                        ' Filters on SalesBillMain.CustomerName, with single quotes doubled just
                        ' as for the supplier name.
                        .CrystalReportViewer1.SelectionFormula = " ({SalesBillSub.Taxtype}='CST' OR {SalesBillSub.Taxtype}='VAT') and {SalesBillSub.TaxPer}>0 and {SalesBillMain.CustomerName}='" & Replace(ComboBoxEdit1.Text, "'", "''") & "' and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                        SalReport.SetParameterValue("Title", TitleText)
                        .ShowDialog()
                    End With
                Else
                    With RptForm
                        .Text = "SALES VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                        .CrystalReportViewer1.ReportSource = SalReport
                        TitleText = "ALL PARTY SALES VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                        .CrystalReportViewer1.SelectionFormula = " ({SalesBillSub.Taxtype}='CST' OR {SalesBillSub.Taxtype}='VAT') and {SalesBillSub.TaxPer}>0 and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                        SalReport.SetParameterValue("Title", TitleText)
                        .ShowDialog()
                    End With
                End If
            End If

            '---------------.........Sales VAT Exempt.........---------------------
            SalReport.FileName = Application.StartupPath & "\Reports\SalesVATEx.rpt"
            ' The sales exempt report is shown for all parties regardless of the party choice
            ' above.
            SalReport.ReportOptions.EnableSaveDataWithReport = False
            For Each tabSalEx In SalReport.Database.Tables
                tliSalEx = tabSalEx.LogOnInfo
                tliSalEx.ConnectionInfo.ServerName = GetServerName()
                tliSalEx.ConnectionInfo.DatabaseName = GetDBPathName()
                If tliSalEx.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tliSalEx.ConnectionInfo.Password = ""
                    tliSalEx.ConnectionInfo.UserID = ""
                    tliSalEx.ConnectionInfo.IntegratedSecurity = True
                Else
                    tliSalEx.ConnectionInfo.Password = SQLPassword
                    tliSalEx.ConnectionInfo.UserID = SQLUserName
                    tliSalEx.ConnectionInfo.IntegratedSecurity = False
                End If
                tabSalEx.ApplyLogOnInfo(tliSalEx)
            Next
            With RptForm
                .Text = "SALES EXEMPT VAT REPORT FROM " & DateEdit1.DateTime & " TO " & DateEdit2.DateTime
                .CrystalReportViewer1.ReportSource = SalReport
                TitleText = "ALL PARTY SALES EXEMPT VAT REPORT From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
                .CrystalReportViewer1.SelectionFormula = " {SalesBillDetail.Dutytype}='EXEMPT' and {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                SalReport.SetParameterValue("Title", TitleText)
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Index 1 loads suppliers and index 2 loads customers. Index 0 leaves the combo's current
    ''' items in place, and the combined report ignores them.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 1 Then
            LoadParty("Purchase")
        ElseIf RadioGroup1.SelectedIndex = 2 Then
            LoadParty("Sales")
        End If
    End Sub

    ''' <summary>
    ''' Fills the party combo from partymast. It uses the MyConnectionString app setting, which is
    ''' separate from the server and login that the reports use. The query keeps rows of the
    ''' requested type for MyCompanyID, orders them by name and wraps each in a LedList holding the
    ''' name and partyID. Finally it selects the first entry.
    ''' </summary>
    Private Function LoadParty(ByVal PType As String)
        ComboBoxEdit1.Properties.Items.Clear()
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Leaving the Using block closes the connection, which also ends the open reader.
        Using MyConnection As New SqlConnection(MyConnectionString)
            Dim MyCmd As SqlCommand
            Dim MyDR As SqlDataReader
            MyConnection.Open()
            Dim SQLS As String = ""
            ' The caller passes only "Purchase" or "Sales", which map to the partymast types
            ' 'Supplier' and 'Customer'.
            If PType = "Purchase" Then
                SQLS = "SELECT name, partyID FROM partymast WHERE type='Supplier' and CompID =" & MyCompanyID & " ORDER BY Name"
            ElseIf PType = "Sales" Then
                SQLS = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =" & MyCompanyID & " ORDER BY Name"
            End If
            MyCmd = New SqlCommand(SQLS, MyConnection)
            MyDR = MyCmd.ExecuteReader()
            If MyDR.HasRows Then
                While MyDR.Read
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(MyDR("name"), MyDR("partyID")))
                    End With
                End While
            End If
        End Using
        ' Setting the index raises SelectedIndexChanged, which copies the first party's ItemData
        ' into PartyID. This runs after the connection is already closed.
        ComboBoxEdit1.SelectedIndex = 0
    End Function
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Relies on SelectedIndex pointing at an existing item, whose LedList ItemData becomes
        ' PartyID.
        Dim strArray As LedList = CType(ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex), LedList)
        PartyID = strArray.ItemData
    End Sub
End Class
