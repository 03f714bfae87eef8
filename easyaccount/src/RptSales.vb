' Lets the user choose a date range, an optional item filter (by name or code), an optional
' customer filter, a report layout, a grouping and a sort order, then opens a Crystal Reports
' sales report in a separate RptForm viewer. Each filter dropdown is refilled from SQL Server
' whenever it gains focus, scoped to MyCompanyID and, for items, CurAcYear, and focusing it also
' switches the matching radio group to that filter. The print button loads one of four .rpt files
' and applies the SQL logon to every table. It replaces the first sort field and sets the
' GroupName parameter from the grouping choice, then hands the viewer a record-selection formula
' built from the filters. Text typed or picked in a dropdown passes through FormulaText before it
' enters that formula. Reset rebuilds every control from the designer and reapplies the date
' limits.
Imports DevExpress.XtraEditors
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports
Imports System.Windows.Forms.Screen
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports System.Data
Imports System.Data.SqlClient
''' <summary>
''' The only state kept outside controls is the two IDs below; every filter the report uses is read
''' from control values at the moment the print button is clicked.
''' </summary>
Public Class RptSales
    ''' <summary>
    ''' Holds the ItemData of the LedList last picked in ComboBoxEdit1. It keeps its old value when
    ''' the list is cleared, because the change handler exits on index -1.
    ''' </summary>
    Dim ItemID As Integer
    ''' <summary>
    ''' Holds the ItemData (partyID) of the LedList last picked in ComboBoxEdit2, with the same
    ''' keep-on-clear behaviour as ItemID.
    ''' </summary>
    Dim PartyID As Integer

    ''' <summary>
    ''' Every way out of this form (this button, the toolbar, the menu, FormClosing and the Escape
    ''' key) runs the same pair: dispose the form, then call FlushMemory.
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

    ''' <summary>
    ''' Reset: tears down every control and recreates it from the designer, so all radio groups,
    ''' dropdown lists and dates return to their defaults.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Releases the non-visual components container before InitializeComponent runs again and
        ' builds a new set.
        components.Dispose()
        ' Disposing a child control removes it from Controls, so index 0 always names the next
        ' remaining control and the loop ends once the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent restores designer defaults but not the date limits or the caption,
        ' so LoadDefault must run after it, exactly as it does on first load.
        LoadDefault()
        ' Puts the cursor on the start date so the rebuilt form is ready for input.
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Closing by the window's close box takes the same dispose-and-flush path as the exit buttons.
    ''' </summary>
    Private Sub RptSales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' First display applies the same defaults that the reset path reapplies.
    ''' </summary>
    Private Sub RptSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefault()
    End Sub
    ''' <summary>
    ''' Bounds both date pickers to CSFromDate..CSToDate and starts both at CSLastDate, so the
    ''' initial range covers that single day. It returns Nothing, and no caller reads the result.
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
    ''' Entering the item-name dropdown selects RadioGroup1 index 1, which the print handler treats
    ''' as "filter by ComboBoxEdit1.Text".
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ' Clearing before reloading keeps repeated focus events from stacking duplicate entries.
        ' It also drops the current selection, which fires the change handler with index -1.
        ComboBoxEdit1.Properties.Items.Clear()
        LoadItemNames()
        ' Opens the list at once so the freshly loaded names are visible without a further click.
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Copies the ID of the chosen item into ItemID. The report itself filters on the displayed
    ''' text, not on this ID.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim Lt As LedList
        ' Index -1 occurs right after Items.Clear or when nothing is chosen. Reading Item(-1)
        ' would throw, so the handler stops here.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Every entry LoadItemNames adds is a LedList, so this conversion holds for any valid
        ' index.
        Lt = ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex)
        ItemID = Lt.ItemData
    End Sub
    ''' <summary>
    ''' Entering the customer dropdown selects RadioGroup2 index 1, which the print handler treats
    ''' as "filter by customername = ComboBoxEdit2.Text", and reloads the list fresh.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    ''' <summary>
    ''' Same -1 guard as the item handler. Here ItemData carries the partyID loaded by LoadParty.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim Lt As LedList
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Lt = ComboBoxEdit2.Properties.Items.Item(ComboBoxEdit2.SelectedIndex)
        PartyID = Lt.ItemData
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with the current company's customers. The caller clears the list first,
    ''' so this method only appends.
    ''' </summary>
    Private Function LoadParty()
        Dim CS As String
        CS = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New SqlConnection(CS)
            sqlConnection1.Open()
            Dim myReader As SqlDataReader
            ' Only parties whose type is 'Customer' are listed, sorted by name. CompID goes in as
            ' a parameter, not as text in the SQL.
            Dim StrSQL = "SELECT name, partyID FROM partymast WHERE type='Customer' and CompID =@CompID ORDER BY Name"
            Dim cmd As New SqlCommand(StrSQL, sqlConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            myReader = cmd.ExecuteReader()
            ' With no matching rows the dropdown simply stays empty.
            If myReader.HasRows Then
                While myReader.Read()
                    With Me.ComboBoxEdit2
                        ' Each entry pairs the display name with its partyID, which the change
                        ' handler later reads back as ItemData.
                        .Properties.Items.Add(New LedList(myReader("name"), myReader("partyID")))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit1 with item names that appear on this company's sales bills for the
    ''' current accounting year, so items never sold that year are not offered.
    ''' </summary>
    Private Function LoadItemNames()
        Dim CS As String
        CS = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New SqlConnection(CS)
            sqlConnection1.Open()
            Dim myReader As SqlDataReader
            ' GROUP BY on both columns yields one row per distinct name/ID pair. A name stored
            ' under two IDs therefore appears twice. With no ORDER BY, the list order is whatever
            ' the server returns.
            Dim StrSQL = "SELECT itemname, itemID FROM salesbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim cmd As New SqlCommand(StrSQL, sqlConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' If(CurAcYear, "") substitutes an empty string when CurAcYear is Nothing, so the
            ' @Year parameter always carries a value.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myReader = cmd.ExecuteReader()
            If myReader.HasRows Then
                While myReader.Read()
                    With Me.ComboBoxEdit1
                        .Properties.Items.Add(New LedList(myReader("itemname"), myReader("itemID")))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit3 with the distinct item codes sold this company and year. Entries are
    ''' plain values, not LedList, so no ID is tracked and the print handler reads only the combo's
    ''' Text.
    ''' </summary>
    Private Function LoadItemCodes()
        Dim CS As String
        CS = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New SqlConnection(CS)
            sqlConnection1.Open()
            Dim myReader As SqlDataReader
            Dim StrSQL = "SELECT itemcode FROM salesbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim cmd As New SqlCommand(StrSQL, sqlConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myReader = cmd.ExecuteReader()
            If myReader.HasRows Then
                While myReader.Read()
                    With Me.ComboBoxEdit3
                        .Properties.Items.Add(myReader("itemcode"))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Reload reuses the reset button's full rebuild rather than repeating it.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Intercepts dialog keys before the form's default handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Passing Keys.None to the base call means Tab does not move focus between controls on
            ' this form.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape closes the form through the same dispose-and-flush pair as the close buttons.
            ' The base call below still runs afterwards.
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Builds and shows the report in three steps: choose the .rpt file and its logon, set grouping
    ''' and sort, then build the selection formula and title and open the viewer.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Checks the "RPrint" right for this form's Name and stops before any report object is
        ' created when it is missing.
        If Not (HaveRight(Me.Name, "RPrint")) Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim CR As RptForm
        Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim CrTableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        ' A new ReportDocument is created on every click, so settings never carry over from a
        ' previous print.
        Dim CRS As New ReportDocument

        ' RadioGroup4 picks the layout: 0 detail, 1 synopsis, 2 summary, 3 abstract. Each file is
        ' loaded from the Reports folder beside the executable.
        If RadioGroup4.SelectedIndex = 0 Then
            CRS.FileName = My.Application.Info.DirectoryPath & "\Reports\ReportSalesDet.rpt"
        ElseIf RadioGroup4.SelectedIndex = 1 Then
            CRS.FileName = My.Application.Info.DirectoryPath & "\Reports\ReportSalesSynopsis.rpt"
        ElseIf RadioGroup4.SelectedIndex = 2 Then
            CRS.FileName = My.Application.Info.DirectoryPath & "\Reports\ReportSalesSum.rpt"
        ElseIf RadioGroup4.SelectedIndex = 3 Then
            CRS.FileName = My.Application.Info.DirectoryPath & "\Reports\ReportSalesAbstract.rpt"
        End If

        ' Turns off saving data with the report, so the viewer reads rows through the logon
        ' applied below.
        CRS.ReportOptions.EnableSaveDataWithReport = False
        ' Every table in the .rpt receives the server, database, user and password from the
        ' application. A table left out would keep whatever login the file stored.
        For Each CrTable In CRS.Database.Tables
            CrTableLogoninfo = CrTable.LogOnInfo
            CrTableLogoninfo.ConnectionInfo.ServerName = GetServerName()
            CrTableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
            CrTableLogoninfo.ConnectionInfo.Password = SQLPassword
            CrTableLogoninfo.ConnectionInfo.UserID = SQLUserName
            CrTable.ApplyLogOnInfo(CrTableLogoninfo)
        Next
        ' Chooses the field for the first sort and a matching GroupName label from the layout
        ' (RadioGroup4) and grouping (RadioGroup5). Each table and field name used must exist in
        ' the loaded .rpt, or the Item lookup throws.
        Dim CurField As FieldDefinition
        ' Detail layout: grouping 0 date, 1 customer, 2 item code, 3 item name, 4 quantity. Any
        ' other index falls back to date.
        If RadioGroup4.SelectedIndex = 0 Then
            If RadioGroup5.SelectedIndex = 0 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMCODE")
                CRS.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMNAME")
                CRS.SetParameterValue("GroupName", "Itemname")
            ElseIf RadioGroup5.SelectedIndex = 4 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("QTY")
                CRS.SetParameterValue("GroupName", "Qty")
            Else
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            End If
        ElseIf RadioGroup4.SelectedIndex = 1 Then
            If RadioGroup5.SelectedIndex = 1 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMCODE")
                CRS.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMNAME")
                CRS.SetParameterValue("GroupName", "Itemname")
            Else
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            End If
        ElseIf RadioGroup4.SelectedIndex = 2 Then
            If RadioGroup5.SelectedIndex = 0 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESBILLREFNO")
                CRS.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("BILLAMOUNT")
                CRS.SetParameterValue("GroupName", "Itemname")
            Else
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            End If
        ElseIf RadioGroup4.SelectedIndex = 3 Then
            If RadioGroup5.SelectedIndex = 0 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("BILLAMOUNT")
                CRS.SetParameterValue("GroupName", "Itemname")
            Else
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            End If
        Else
            If RadioGroup5.SelectedIndex = 0 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("CUSTOMERNAME")
                CRS.SetParameterValue("GroupName", "Customer")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMCODE")
                CRS.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("ITEMNAME")
                CRS.SetParameterValue("GroupName", "Itemname")
            ElseIf RadioGroup5.SelectedIndex = 4 Then
                CurField = CRS.Database.Tables.Item("SALESBILLDETAIL").Fields.Item("QTY")
                CRS.SetParameterValue("GroupName", "Qty")
            Else
                CurField = CRS.Database.Tables.Item("SALESBILLMAIN").Fields.Item("SALESDATE")
                CRS.SetParameterValue("GroupName", "DATE")
            End If
        End If


        ' Replaces the field of the first sort already defined in the .rpt, so each report file
        ' must contain at least one sort field.
        CRS.DataDefinition.SortFields(0).Field = CurField
        ' RadioGroup3 index 0 sorts ascending and 1 descending. Any other index leaves the
        ' direction stored in the .rpt.
        If Me.RadioGroup3.SelectedIndex = 0 Then
            CRS.DataDefinition.SortFields(0).SortDirection = SortDirection.AscendingOrder
        ElseIf Me.RadioGroup3.SelectedIndex = 1 Then
            CRS.DataDefinition.SortFields(0).SortDirection = SortDirection.DescendingOrder
        End If

        Dim MyTitle As String
        ' Stays empty, and is still passed as Title, when no layout/filter branch below matches.
        MyTitle = ""

        ' Each click opens its own viewer window, so several reports can be open at once.
        CR = New RptForm
        With CR

            .CrystalReportViewer1.ReportSource = CRS
            ' Every formula starts with company, accounting year and an inclusive date range.
            ' RadioGroup1 then adds an item condition (1 = name from ComboBoxEdit1, 2 = code from
            ' ComboBoxEdit3), and RadioGroup2 index 1 adds a customer-name condition.
            If RadioGroup4.SelectedIndex = 0 Then
                .Text = "DETAIL SALES REPORT..."
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        ' Dates go into Crystal #...# literals month-first (MM/dd/yyyy), while the
                        ' title shows them day-first. Changing either format string alters only
                        ' that one place.
                        .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        ' The item name is matched on the detail table, so bills are selected when
                        ' any of their lines carries that name.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        ' The customer filter compares names, not partyID, using the dropdown's
                        ' current Text.
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    End If
                End If
            ElseIf RadioGroup4.SelectedIndex = 1 Then
                ' Synopsis builds the same formulas as detail. Only the caption and the .rpt file
                ' differ.
                .Text = "SYNOPSYS SALES REPORT..."
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    End If
                End If
            ElseIf RadioGroup4.SelectedIndex = 2 Then
                ' In the summary layout the item choice adds no condition: RadioGroup1 indexes 1
                ' and 2 give the same formula as 0, and only the customer choice narrows the rows.
                .Text = "SUMMARY SALES REPORT..."
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    End If
                End If
            ElseIf RadioGroup4.SelectedIndex = 3 Then
                ' Abstract builds the same formulas as detail, with its own caption and .rpt file.
                .Text = "ABSTRACT SALES REPORT..."
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = " {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "'"
                    End If
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemname}='" & FormulaText(Me.ComboBoxEdit1.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        MyTitle = "From " & Format(DateEdit1.DateTime, "dd/MM/yyyy") & " To " & Format(DateEdit2.DateTime, "dd/MM/yyyy") & " Sales Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {SalesBillMain.CompID}=" & MyCompanyID & " and {SalesBillMain.Year}='" & CurAcYear & "' and {SalesBillMain.SalesDate} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {SalesBillMain.SalesDate} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {salesbilldetail.Itemcode}='" & FormulaText(Me.ComboBoxEdit3.Text) & "' and {salesbillmain.customername}='" & FormulaText(Me.ComboBoxEdit2.Text) & "'"
                    End If
                End If
            End If


            ' Title is set after the formula branches have filled MyTitle and before the viewer
            ' shows. Each of the four .rpt files needs Title and GroupName parameters for these
            ' calls to succeed.
            CRS.SetParameterValue("Title", MyTitle)
            ' Show is non-modal: the handler returns at once and this form stays open for further
            ' prints.
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Entering the item-code dropdown reloads the codes and selects RadioGroup1 index 2 (filter by
    ''' code). The list is cleared first so repeated focus events do not duplicate entries.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        LoadItemCodes()
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string, then doubles each single quote so the value can sit
    ''' inside a single-quoted Crystal string literal. For example, 5' pipe becomes 5'' pipe, which
    ''' the formula reads back as 5' pipe.
    ''' </summary>
    Private Function FormulaText(ByVal Value As String) As String
        Return If(Value, "").Replace("'", "''")
    End Function
End Class
