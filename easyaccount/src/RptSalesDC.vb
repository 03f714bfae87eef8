' Builds a Crystal Reports sales DC report from a date range, an optional item filter (by name or
' by code) and an optional customer filter. Each combo box refills its list from the database when
' it gains focus and switches the matching radio group to that filter. The print button checks the
' user's rights, then loads a detail or summary report file. It points every report table at the
' configured server, turns the radio choices and combo texts into a selection formula and shows
' the result in RptForm. Every close path disposes the form and calls
' MemoryManagement.FlushMemory, and reload rebuilds all controls from the designer.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports easyaccount.GeneralSetting


Public Class RptSalesDC
    ''' <summary>
    ''' Hold the ItemData of the LedList last picked in ComboBoxEdit1 and ComboBoxEdit2; the report
    ''' filters in SimpleButton2_Click match on the combo text, not on these IDs.
    ''' </summary>
    Dim ItemID, PartyID As Integer


    ''' <summary>
    ''' Close button: disposes the form directly and then asks MemoryManagement to flush memory, the
    ''' same pair of calls used by the other exit paths.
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
    ''' Reset: disposes the designer components and every child control, then re-runs
    ''' InitializeComponent and LoadDefault. All dates, radio groups and combo lists go back to
    ''' their starting values. The loop always disposes Controls(0) because disposing a control
    ''' removes it from the collection, so the next one moves to index 0.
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

    ''' <summary>
    ''' Closing by the window frame also goes through Dispose plus FlushMemory, like the buttons and
    ''' Escape.
    ''' </summary>
    Private Sub RptSalesDC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RptSalesDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDefault()
    End Sub

    ''' <summary>
    ''' Sets the caption through FText and limits both date pickers to CSFromDate..CSToDate. Both
    ''' pickers start on CSLastDate, so the default range covers a single day. Returns Nothing; no
    ''' caller uses the result.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = FText("Sales DC Report")

        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate


        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        Return Nothing
    End Function

    ''' <summary>
    ''' Focusing the item-name combo sets RadioGroup1 to 1, which is the item-name case in the print
    ''' routine. The list is cleared before LoadItemNames so repeated focusing does not pile up
    ''' duplicate entries.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 after the list is cleared or when nothing is picked, and indexing
        ' Items with it would throw.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Items here are LedList objects because LoadItemNames adds them that way; ItemData
        ' carries the itemID column.
        Dim SelItem As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        ItemID = SelItem.ItemData
    End Sub

    ''' <summary>
    ''' Focusing the customer combo sets RadioGroup2 to 1, which is the single-customer case in the
    ''' print routine, and reloads the list from scratch.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim SelItem As LedList = ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex)
        PartyID = SelItem.ItemData
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with LedList entries (name, partyID) for parties of type 'Customer' in
    ''' the current company, sorted by name. CompID is passed as a parameter rather than
    ''' concatenated into the SQL. If no rows come back, the combo stays empty.
    ''' </summary>
    Private Function LoadParty()
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(CS)
            Con.Open()
            Dim SQL As String = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =@CompID ORDER BY Name"

            Dim CMD As New SqlCommand(SQL, Con)
            CMD.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim DR As SqlDataReader = CMD.ExecuteReader()
            If DR.HasRows Then
                Do While DR.Read
                    With ComboBoxEdit2
                        .Properties.Items.Add(New LedList(DR("name"), DR("partyID")))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists only items that actually occur in salesdcdetail for the current company and accounting
    ''' year. GROUP BY on both columns makes each name/ID pair appear once. One name stored under
    ''' two different IDs therefore shows twice.
    ''' </summary>
    Private Function LoadItemNames()
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(CS)
            Con.Open()
            Dim SQL As String = "SELECT itemname, itemID" & _
                                " FROM salesdcdetail WHERE CompID =@CompID" & _
                                " and year=@Year" & _
                                " GROUP BY itemname, itemid"

            Dim CMD As New SqlCommand(SQL, Con)
            CMD.Parameters.AddWithValue("@CompID", MyCompanyID)
            CMD.Parameters.AddWithValue("@Year", CurAcYear)
            Dim DR As SqlDataReader = CMD.ExecuteReader()
            If DR.HasRows Then
                Do While DR.Read
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(DR("itemname"), DR("itemID")))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills ComboBoxEdit3 with distinct item codes from salesdcdetail for the current company and
    ''' year. These are plain values, not LedList objects, so this combo carries no ID.
    ''' </summary>
    Private Function LoadItemCodes()
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(CS)
            Con.Open()
            Dim SQL As String = "SELECT itemcode" & _
                                " FROM salesdcdetail WHERE CompID =@CompID" & _
                                " and year=@Year" & _
                                " GROUP BY itemcode"

            Dim CMD As New SqlCommand(SQL, Con)
            CMD.Parameters.AddWithValue("@CompID", MyCompanyID)
            CMD.Parameters.AddWithValue("@Year", CurAcYear)
            Dim DR As SqlDataReader = CMD.ExecuteReader()
            If DR.HasRows Then
                Do While DR.Read
                    With ComboBoxEdit3
                        .Properties.Items.Add(DR("itemcode"))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' The menu's Reload reuses the toolbar reset by simulating its click, so both stay identical.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before reaching the base handler, so Tab does not move focus
    ''' between controls. Escape closes the form the same way the exit buttons do.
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
    ''' Doubles single quotes so the value can sit inside a '...' string in a Crystal selection
    ''' formula; for example, Men's Shirt becomes Men''s Shirt.
    ''' </summary>
    Private Function FormulaText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Requires the RPrint right for this form's name before doing anything. RadioGroup3 index 1
    ''' gives the billwise detail report and index 0 the itemwise summary report; any other index
    ''' shows nothing.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        If RadioGroup3.SelectedIndex = 1 Then

            Dim RptDoc As New ReportDocument
            RptDoc.FileName = Application.StartupPath & "\Reports\ReportSalesDCDet.rpt"
            ' Keeps the report from using data stored inside the .rpt file, so it reads current
            ' rows from the database.
            RptDoc.ReportOptions.EnableSaveDataWithReport = False

            ' Each table's logon is rewritten to the server and database from GetServerName and
            ' GetDBPathName. The literal server name .\SQLEXPRESS uses Windows integrated security
            ' with blank credentials, and any other server uses the SQL login. The changed
            ' settings reach the table only through ApplyLogOnInfo.
            For Each tbl As Table In RptDoc.Database.Tables
                Dim TableLogin As TableLogOnInfo = tbl.LogOnInfo
                TableLogin.ConnectionInfo.ServerName = GetServerName()
                TableLogin.ConnectionInfo.DatabaseName = GetDBPathName()
                If TableLogin.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TableLogin.ConnectionInfo.Password = ""
                    TableLogin.ConnectionInfo.UserID = ""
                    TableLogin.ConnectionInfo.IntegratedSecurity = True
                Else
                    TableLogin.ConnectionInfo.Password = SQLPassword
                    TableLogin.ConnectionInfo.UserID = SQLUserName
                    TableLogin.ConnectionInfo.IntegratedSecurity = False
                End If
                tbl.ApplyLogOnInfo(TableLogin)
            Next
            ' Report title text; it stays empty if RadioGroup2 or RadioGroup1 holds an index not
            ' handled below.
            Dim LDbl1 As String = ""

            ' The viewer's ReportSource is set before the selection formula, and the formula is
            ' written onto the viewer rather than onto RptDoc.
            With RptForm
                .Text = "SALES DC REPORT BILLWISE..."
                .CrystalReportViewer1.ReportSource = RptDoc
                ' RadioGroup2: 0 = all customers, 1 = one customer by name. RadioGroup1: 0 = all
                ' items, 1 = item by name, 2 = item by code. The six branches combine these.
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ' The title uses CSDateFormat for display, while the formula below always
                        ' writes dates as MM/dd/yyyy.
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' Base filter shared by every branch: company ID as a number, year as a
                        ' quoted string, and DCRefDate between the two pickers inclusive. The
                        ' dates are written as Crystal #MM/dd/yyyy# literals.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"

                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' Adds a match of SalesDCSub.Itemname against the combo's text, not
                        ' ItemID. A name typed by hand filters the same way as one picked from the
                        ' list.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' Item-code variant: compares SalesDCSub.Itemcode with ComboBoxEdit3's
                        ' text, with quotes doubled.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"

                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' The customer filter compares SalesDCMain.customername with the text of
                        ' ComboBoxEdit2.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' Item-name and customer filters joined with and, so a row must satisfy
                        ' both.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."


                        ' Item-code and customer filters joined with and.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    End If
                End If


                ' The report file must define a parameter named Title, which receives the built
                ' date-range text.
                RptDoc.SetParameterValue("Title", LDbl1)
                ' Shows the RptForm instance with the newly assigned source and formula.
                .Show()
            End With

        ElseIf RadioGroup3.SelectedIndex = 0 Then
            ' The summary branch repeats the detail branch step for step; only the report file and
            ' the caption differ.
            Dim RptDoc As New ReportDocument
            RptDoc.FileName = Application.StartupPath & "\Reports\ReportSalesDCSum.rpt"
            RptDoc.ReportOptions.EnableSaveDataWithReport = False

            ' Same logon rewrite as the detail branch; both loops must change together if the
            ' server rules change.
            For Each tbl As Table In RptDoc.Database.Tables
                Dim TableLogin As TableLogOnInfo = tbl.LogOnInfo
                TableLogin.ConnectionInfo.ServerName = GetServerName()
                TableLogin.ConnectionInfo.DatabaseName = GetDBPathName()
                If TableLogin.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    TableLogin.ConnectionInfo.Password = ""
                    TableLogin.ConnectionInfo.UserID = ""
                    TableLogin.ConnectionInfo.IntegratedSecurity = True
                Else
                    TableLogin.ConnectionInfo.Password = SQLPassword
                    TableLogin.ConnectionInfo.UserID = SQLUserName
                    TableLogin.ConnectionInfo.IntegratedSecurity = False
                End If
                tbl.ApplyLogOnInfo(TableLogin)
            Next
            Dim LDbl1 As String = ""

            With RptForm
                .Text = "SALES DC REPORT ITEMWISE..."
                .CrystalReportViewer1.ReportSource = RptDoc
                ' The filter combinations and formulas match the detail branch exactly.
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Base filter with no item or customer restriction: company, year and the
                        ' inclusive DCRefDate range.
                        RptForm.CrystalReportViewer1.SelectionFormula = " {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"

                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Item name from ComboBoxEdit1, quote-escaped through FormulaText.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Item code from ComboBoxEdit3, quote-escaped through FormulaText.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "'"


                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Customer only, matched on SalesDCMain.customername.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Item name plus customer name, both escaped.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemname}='" & FormulaText(ComboBoxEdit1.Text) & "' and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        LDbl1 = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " Sales DC Details..."
                        ' Item code plus customer name, both escaped.
                        RptForm.CrystalReportViewer1.SelectionFormula = "  {SalesDCMain.CompID}=" & MyCompanyID & " and {SalesDCMain.Year}='" & CurAcYear & "' and {SalesDCMain.DCRefDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesDCMain.DCRefDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {SalesDCSub.Itemcode}='" & FormulaText(ComboBoxEdit3.Text) & "' and {SalesDCMain.customername}='" & FormulaText(ComboBoxEdit2.Text) & "'"

                    End If

                End If
                ' The title is set only after the branch has chosen LDbl1; all branches produce
                ' the same date-range wording.
                RptDoc.SetParameterValue("Title", LDbl1)
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Refills the item-code list and switches RadioGroup1 to 2, which is the item-code case in the
    ''' print routine, before opening the popup.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Nothing happens on selection; the print routine reads the chosen code from
    ''' ComboBoxEdit3.Text.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
