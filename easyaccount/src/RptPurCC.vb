' Shows a purchase or sales credit/cash bill list for a chosen date range in the current financial
' year. It opens a Crystal report in the RptForm viewer. LoadSettings bounds and defaults the two
' date pickers, both on load and after the reset button rebuilds the form. The print handler
' checks the user's print right and picks one of two report files. It points every report table at
' the configured server, then builds a selection formula and a Title parameter from the radio
' groups and dates. The close buttons, the menu item, Escape and FormClosing all dispose the form
' and then call MemoryManagement.FlushMemory.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Imports System.IO.StringWriter
Public Class RptPurCC
 
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Tab is swapped for Keys.None before the base handler runs, so Tab is not processed as dialog
    ''' navigation. Escape disposes the form the same way the close buttons do. The base method
    ''' still gets the possibly replaced key.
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
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub RptPurCC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The right is looked up by this form's Name and the "RPrint" key. Without it, nothing is
        ' loaded or shown.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Index 0 of RadioGroup2 gives the purchase report. Any other index falls to the sales
        ' report in the Else branch.
        If RadioGroup2.SelectedIndex = 0 Then
            Dim PurCCBillCr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            PurCCBillCr.FileName = Application.StartupPath & "\Reports\ReportPurCrCash.rpt"
            Dim Ci As CrystalDecisions.CrystalReports.Engine.Table
            Dim TLI As TableLogOnInfo
            ' Each table takes its server and database from GetServerName and GetDBPathName. Only
            ' the literal server ".\SQLEXPRESS" switches to integrated security with blank
            ' credentials. Any other server uses SQLUserName and SQLPassword. The edited copy of
            ' LogOnInfo only takes effect once ApplyLogOnInfo pushes it back to the table.
            For Each Ci In PurCCBillCr.Database.Tables
                TLI = Ci.LogOnInfo
                TLI.ConnectionInfo.ServerName = GetServerName()
                TLI.ConnectionInfo.DatabaseName = GetDBPathName()
                If TLI.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TLI.ConnectionInfo.Password = ""
                    TLI.ConnectionInfo.UserID = ""
                    TLI.ConnectionInfo.IntegratedSecurity = True
                Else
                    TLI.ConnectionInfo.Password = SQLPassword
                    TLI.ConnectionInfo.UserID = SQLUserName
                    TLI.ConnectionInfo.IntegratedSecurity = False
                End If
                Ci.ApplyLogOnInfo(TLI)
            Next Ci
            Dim TitleStr As String = ""


            ' RptForm's caption, report source and SelectionFormula are overwritten on every
            ' print, so each print replaces what the viewer showed before.
            With RptForm
                .Text = "PURCHASE REPORT CREDIT/CASH BILLWISE..."
                .CrystalReportViewer1.ReportSource = PurCCBillCr

                ' RadioGroup1 index 0, 1 and 2 mean credit, cash and both. For any other index
                ' neither branch runs, so TitleStr stays empty and the viewer keeps its earlier
                ' SelectionFormula.
                If RadioGroup1.SelectedIndex = 0 Then ' CREDIT BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " PURCHASE CREDIT BILL Details..."
                    ' Dates always enter the formula as #MM/dd/yyyy# literals, whatever
                    ' CSDateFormat is; CSDateFormat only shapes the visible title. Both ends of
                    ' the range are inclusive. The creditcash test matches the stored text 'Credit
                    ' Bill' exactly.
                    .CrystalReportViewer1.SelectionFormula = " {purbillmain.CompID}=" & GeneralSetting.MyCompanyID & " and {purbillmain.Year}='" & CurAcYear & "' and {purbillmain.purchaseDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {purbillmain.purchaseDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {purbillmain.creditcash} ='Credit Bill'"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'CASH BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " PURCHASE CASH BILL Details..."
                    .CrystalReportViewer1.SelectionFormula = " {purbillmain.CompID}=" & GeneralSetting.MyCompanyID & " and {purbillmain.Year}='" & CurAcYear & "' and {purbillmain.purchaseDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {purbillmain.purchaseDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {purbillmain.creditcash} ='Cash Bill'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'BOTH BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " PURCHASE BILL Details..."
                    ' In the both-bills case the creditcash test is dropped, so only company, year
                    ' and the date range filter the rows.
                    .CrystalReportViewer1.SelectionFormula = " {purbillmain.CompID}=" & GeneralSetting.MyCompanyID & " and {purbillmain.Year}='" & CurAcYear & "' and {purbillmain.purchaseDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {purbillmain.purchaseDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                End If

                ' The report file must declare a parameter named Title. The value is set on the
                ' same document object the viewer was just given.
                PurCCBillCr.SetParameterValue("Title", TitleStr)

                .Show()
            End With
        Else
            ' This mirrors the purchase branch. It loads ReportSalesCrCash.rpt and filters
            ' SalesBillMain on SalesDate instead of purbillmain on purchaseDate, with the same
            ' logon rules and the same three radio cases.
            Dim PurCCBillCr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            PurCCBillCr.FileName = Application.StartupPath & "\Reports\ReportSalesCrCash.rpt"

            Dim Ci As CrystalDecisions.CrystalReports.Engine.Table
            Dim TLI As TableLogOnInfo
            For Each Ci In PurCCBillCr.Database.Tables
                TLI = Ci.LogOnInfo
                TLI.ConnectionInfo.ServerName = GetServerName()
                TLI.ConnectionInfo.DatabaseName = GetDBPathName()
                If TLI.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TLI.ConnectionInfo.Password = ""
                    TLI.ConnectionInfo.UserID = ""
                    TLI.ConnectionInfo.IntegratedSecurity = True
                Else
                    TLI.ConnectionInfo.Password = SQLPassword
                    TLI.ConnectionInfo.UserID = SQLUserName
                    TLI.ConnectionInfo.IntegratedSecurity = False
                End If
                Ci.ApplyLogOnInfo(TLI)
            Next Ci
            Dim TitleStr As String = ""


            With RptForm
                .Text = "SALES REPORT CREDIT/CASH BILLWISE..."
                .CrystalReportViewer1.ReportSource = PurCCBillCr
                ' The same RadioGroup1 indices apply here, and an index outside 0 to 2 likewise
                ' leaves the title empty and the old formula in place.
                If RadioGroup1.SelectedIndex = 0 Then ' CREDIT BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " SALES CREDIT BILL Details..."
                    .CrystalReportViewer1.SelectionFormula = " {Salesbillmain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.creditcash} ='Credit Bill'"
                ElseIf RadioGroup1.SelectedIndex = 1 Then 'CASH BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " SALES CASH BILL Details..."
                    .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.creditcash} ='Cash Bill'"
                ElseIf RadioGroup1.SelectedIndex = 2 Then 'BOTH BILL ...
                    TitleStr = "From " + Format(DateEdit1.DateTime, CSDateFormat) + " To " + Format(DateEdit2.DateTime, CSDateFormat) + " SALES BILL Details..."
                    .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & GeneralSetting.MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                End If

                ' ReportSalesCrCash.rpt must also declare a Title parameter for this call.
                PurCCBillCr.SetParameterValue("Title", TitleStr)
                .Show()
            End With
        End If

    End Sub

    Private Sub RptPurCC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadSettings sets the same caption again, so the reset path also gets it.
        Me.Text = GeneralSetting.FText("Purchase & Sales Credit/Cash Bills List")
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Called on load and again after the reset rebuilds the controls, because InitializeComponent
    ''' restores the designer defaults. The first picker starts at CSFromDate and the second at
    ''' CSToDate, so the report covers the whole year unless changed.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Purchase & Sales Credit/Cash Bills List")

        ' The picker is limited to the current financial year.
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSFromDate

        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.DateTime = CSToDate

    End Sub
    ''' <summary>
    ''' Reset rebuilds the form from scratch: it disposes the component container and every child
    ''' control, then recreates them with InitializeComponent. The loop always disposes Controls(0),
    ''' and it ends because a disposed control leaves its parent's collection. LoadSettings then
    ''' restores the date bounds and defaults before focus returns to the first date.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
        DateEdit1.Focus()
    End Sub

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click

    End Sub

    Private Sub DateEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged

    End Sub
End Class
