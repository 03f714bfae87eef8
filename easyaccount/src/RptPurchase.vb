' Builds and opens a purchase report: the user picks a date range, an optional item or supplier
' filter, one of four report layouts, a grouping field and a sort direction, and the print button
' turns these choices into a Crystal Reports document shown in the separate RptForm viewer. The
' item-name, supplier and item-code combo boxes are refilled from the database each time they get
' focus, and focusing one also switches the matching filter radio group. When the report is built,
' everything is read from the controls: the sort field, the GroupName and Title parameters, and a
' record selection formula. The formula always limits rows to the current company, the accounting
' year and the chosen dates. Reload rebuilds the whole form, and Close, Escape and closing the
' window all dispose it and then call FlushMemory.
Option Explicit On

Imports easyLibrary
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration
Imports easydll32

''' <summary>
''' Every report choice is read from the controls when the print button is clicked, so the only
''' state kept between events is the two ID fields below.
''' </summary>
Public Class RptPurchase

    ''' <summary>
    ''' Hold the ItemData of the entry last picked in the item-name and supplier combos; the
    ''' selection formulas built for printing match on the combo text, not on these IDs.
    ''' </summary>
    Private ItemID, PartyID As Integer
    '************************************************
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Disposing closes the form, and FlushMemory runs only after that; the toolbar button, the
        ' Exit menu item, FormClosing and Escape all use the same two steps.
        Call Me.Dispose()
        Call FlushMemory()
    End Sub
    '************************************************
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call Me.Dispose()
        Call FlushMemory()
    End Sub
    '************************************************
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Call Me.Dispose()
        Call FlushMemory()
    End Sub
    '************************************************
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reset rebuilds the form from scratch: it disposes the designer's component container,
        ' then disposes the child controls one by one and recreates them through
        ' InitializeComponent.
        components.Dispose()
        ' Index 0 is disposed each pass because disposing a control removes it from Controls, so
        ' the count drops by one every time; a For Each over the collection would change it while
        ' iterating.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' Recreating the designer controls reassigns the WithEvents fields, so the Handles clauses
        ' in this class are wired to the new controls without extra code.
        Call InitializeComponent()

        ' The new controls start with designer defaults, so the date limits and default dates must
        ' be applied again, just as on first load.
        Call LoadDefault()
        DateEdit1.Focus()
    End Sub
    Private Sub RptPurchase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs the same dispose-then-FlushMemory sequence as the explicit close
        ' buttons.
        Call Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub RptPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadDefault()
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object and always Nothing; callers use it only
    ''' for its side effects on the date editors.
    ''' </summary>
    Private Function LoadDefault()
        Me.Text = FText("Purchase Report")

        ' Both date editors are limited to the CSFromDate to CSToDate range, and both start on
        ' CSLastDate, so with no changes a report covers that single day.
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate

        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
        Return Nothing
    End Function


    ''' <summary>
    ''' Entering the item-name combo switches the item filter to mode 1 (filter by item name), so
    ''' merely tabbing or clicking into it changes which branch the print button takes.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        RadioGroup1.SelectedIndex = 1
        ' Items are cleared before reloading because LoadItemNames only appends; without this
        ' every focus would add the same names again.
        ComboBoxEdit1.Properties.Items.Clear()
        Call LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' After Items.Clear on focus the index becomes -1 and this event can fire; the guard stops
        ' a lookup with a negative index.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Each entry was added as a LedList, so the selected object is cast back to read the ID
        ' stored in ItemData.
        Dim item As LedList = ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex)
        ItemID = item.ItemData
    End Sub

    ''' <summary>
    ''' Entering the supplier combo switches the supplier filter to mode 1, which adds a
    ''' SUPPLIERNAME condition to the selection formula when the report is built.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        RadioGroup2.SelectedIndex = 1
        ComboBoxEdit2.Properties.Items.Clear()
        Call LoadParty()
        ComboBoxEdit2.ShowPopup()
    End Sub

    ''' <summary>
    ''' Same pattern as the item-name combo: ignore the -1 index that follows a clear, then take the
    ''' ID from the LedList entry.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim item As LedList = ComboBoxEdit2.Properties.Items.Item(ComboBoxEdit2.SelectedIndex)
        PartyID = item.ItemData
    End Sub

    ''' <summary>
    ''' Appends one LedList per supplier of the current company, ordered by name; it does not clear
    ''' the list, so it relies on ComboBoxEdit2_GotFocus to clear first.
    ''' </summary>
    Private Function LoadParty()
        Dim SqlString As String
        Dim Rs As SqlDataReader

        ' The connection string is read from app settings on every call, and a new connection is
        ' opened for each load.
        Dim myConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' Using disposes the connection at End Using, including when the query or a Read throws.
        Using SqlConn As New SqlConnection(myConn)
            SqlConn.Open()
            SqlString = "SELECT name, partyID FROM partymast WHERE type='Supplier' and CompID =@CompID ORDER BY Name"
            Dim sqlcom As New SqlCommand(SqlString, SqlConn)
            ' The company filter is passed as a parameter rather than concatenated into the SQL
            ' text.
            sqlcom.Parameters.AddWithValue("@CompID", MyCompanyID)
            Rs = sqlcom.ExecuteReader

            ' With no matching suppliers nothing is added and the combo stays empty.
            If Rs.HasRows Then
                Do While Rs.Read
                    With ComboBoxEdit2
                        ' Rs!name is shorthand for Rs("name"); the display text and the partyID go
                        ' into one LedList so the selection handler can recover the ID.
                        .Properties.Items.Add(New LedList(Rs!name, Rs!partyID))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists the items bought in the current company and accounting year by reading purchase bill
    ''' detail rows, not an item master, so an item appears only after it has been purchased in that
    ''' year.
    ''' </summary>
    Private Function LoadItemNames()
        Dim SqlString As String
        Dim Rs As SqlDataReader

        Dim myConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConn As New SqlConnection(myConn)
            SqlConn.Open()

            ' GROUP BY on both columns gives one row per distinct name and ID pair; no ORDER BY is
            ' given, so the list order is whatever the server returns.
            SqlString = "SELECT itemname, itemID FROM purbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemname, itemid"
            Dim sqlcom As New SqlCommand(SqlString, SqlConn)
            sqlcom.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' If() substitutes an empty string when CurAcYear is Nothing, so the @Year parameter
            ' always carries a value.
            sqlcom.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Rs = sqlcom.ExecuteReader

            ' An empty result leaves the combo with no entries.
            If Rs.HasRows Then
                Do While Rs.Read
                    With ComboBoxEdit1
                        ' Stored as LedList so ComboBoxEdit1_SelectedIndexChanged can read the
                        ' item ID from ItemData.
                        .Properties.Items.Add(New LedList(Rs!itemname, Rs!itemID))
                    End With
                Loop
            End If
        End Using
        Return Nothing

    End Function

    ''' <summary>
    ''' Lists the distinct item codes purchased in the current company and accounting year as plain
    ''' strings, with no ID attached; this method clears the combo itself, so the extra clear in the
    ''' focus handler has no further effect.
    ''' </summary>
    Private Function LoadItemCodes()
        Dim SqlString As String
        Dim Rs As SqlDataReader
        ComboBoxEdit3.Properties.Items.Clear()
        Dim myConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConn As New SqlConnection(myConn)
            SqlConn.Open()

            ' Grouping on itemcode alone gives one entry per code, even when several item rows
            ' share that code.
            SqlString = "SELECT itemcode FROM purbilldetail WHERE CompID =@CompID and year=@Year GROUP BY itemcode"
            Dim sqlcom As New SqlCommand(SqlString, SqlConn)
            sqlcom.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' Same null handling for the accounting year as in LoadItemNames.
            sqlcom.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Rs = sqlcom.ExecuteReader

            If Rs.HasRows Then
                Do While Rs.Read
                    With ComboBoxEdit3
                        ' Only the code text is added; the item-code filter later reads
                        ' ComboBoxEdit3.Text directly.
                        .Properties.Items.Add(Rs!itemcode)
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ' Reload reuses the reset button's handler, so both paths rebuild the form the same way.
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Intercepts dialog keys before the base form processes them.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Tab is turned into Keys.None before reaching the base class, so the form's own
            ' dialog-key handling does nothing for Tab.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape disposes the form and calls FlushMemory, then still passes the key to the
            ' base class.
            Call Me.Dispose()
            Call FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    '----------------------------------------
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The print right is checked by form Name and the RPrint right code; without it a message
        ' is shown and no report is built.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' A new ReportDocument is created on each click and handed to the viewer, so each report
        ' is independent of the last one shown.
        Dim ReportDoc As New ReportDocument

        ' RadioGroup4 chooses the layout file under the Reports folder next to the executable: 0
        ' detail, 1 synopsis, 2 summary, 3 abstract.
        If RadioGroup4.SelectedIndex = 0 Then
            ReportDoc.FileName = Application.StartupPath & "\Reports\ReportPurDet.rpt"
        ElseIf RadioGroup4.SelectedIndex = 1 Then
            ReportDoc.FileName = Application.StartupPath & "\Reports\ReportPurSynopsis.rpt"
        ElseIf RadioGroup4.SelectedIndex = 2 Then
            ReportDoc.FileName = Application.StartupPath & "\Reports\ReportPurSum.rpt"
        ElseIf RadioGroup4.SelectedIndex = 3 Then
            ReportDoc.FileName = Application.StartupPath & "\Reports\ReportPurAbstract.rpt"
        End If


        ' Turns off saving fetched data with the report document.
        ReportDoc.ReportOptions.EnableSaveDataWithReport = False

        Dim Tables As CrystalDecisions.CrystalReports.Engine.Table
        Dim TableConInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' Every table in the .rpt gets the runtime server and database, so the connection stored
        ' in the report file at design time is replaced before the report runs.
        For Each Tables In ReportDoc.Database.Tables
            TableConInfo = Tables.LogOnInfo
            TableConInfo.ConnectionInfo.ServerName = GetServerName()
            TableConInfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' Only an exact match on the local SQLEXPRESS instance name uses Windows integrated
            ' security with blank credentials; any other server name uses the configured SQL user
            ' name and password.
            If TableConInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                TableConInfo.ConnectionInfo.Password = ""
                TableConInfo.ConnectionInfo.UserID = ""
                TableConInfo.ConnectionInfo.IntegratedSecurity = True
            Else
                TableConInfo.ConnectionInfo.Password = SQLPassword
                TableConInfo.ConnectionInfo.UserID = SQLUserName
                TableConInfo.ConnectionInfo.IntegratedSecurity = False
            End If
            ' The edited logon info is a separate object, so it must be applied back to the table
            ' to take effect.
            Tables.ApplyLogOnInfo(TableConInfo)
        Next

        ' RadioGroup5 picks the field that becomes the report's first sort field, and with it the
        ' GroupName parameter text; which fields are offered depends on the layout chosen in
        ' RadioGroup4.
        Dim myField As CrystalDecisions.CrystalReports.Engine.FieldDefinition

        ' Detail layout: 0 date, 1 supplier, 2 item code, 3 item name, 4 quantity; any other index
        ' falls back to date.
        If RadioGroup4.SelectedIndex = 0 Then
            If RadioGroup5.SelectedIndex = 0 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMCODE")
                ReportDoc.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMNAME")
                ReportDoc.SetParameterValue("GroupName", "Itemname")
            ElseIf RadioGroup5.SelectedIndex = 4 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("QTY")
                ReportDoc.SetParameterValue("GroupName", "Qty")
            Else
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            End If

        ElseIf RadioGroup4.SelectedIndex = 1 Then
            ' Synopsis layout has no date or quantity option; index 0 and any unlisted index fall
            ' back to supplier name.
            If RadioGroup5.SelectedIndex = 1 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMCODE")
                ReportDoc.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMNAME")
                ReportDoc.SetParameterValue("GroupName", "Itemname")
            Else
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            End If

        ElseIf RadioGroup4.SelectedIndex = 2 Then
            ' Summary layout sorts only on PURBILLMAIN fields: 0 date, 1 supplier, 2 bill
            ' reference number with GroupName Itemcode, 3 bill amount with GroupName Itemname,
            ' anything else date.
            If RadioGroup5.SelectedIndex = 0 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURBILLREFNO")
                ReportDoc.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("BILLAMOUNT")
                ReportDoc.SetParameterValue("GroupName", "Itemname")

            Else
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            End If

        ElseIf RadioGroup4.SelectedIndex = 3 Then
            ' Abstract layout: 0 date, 1 supplier, 3 bill amount with GroupName Itemname; index 2
            ' and any other index fall back to date.
            If RadioGroup5.SelectedIndex = 0 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("BILLAMOUNT")
                ReportDoc.SetParameterValue("GroupName", "Itemname")

            Else
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            End If
        Else

            ' When no layout index matches, the detail layout's grouping mapping is used.
            If RadioGroup5.SelectedIndex = 0 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            ElseIf RadioGroup5.SelectedIndex = 1 Then
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("SUPPLIERNAME")
                ReportDoc.SetParameterValue("GroupName", "Supplier")
            ElseIf RadioGroup5.SelectedIndex = 2 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMCODE")
                ReportDoc.SetParameterValue("GroupName", "Itemcode")
            ElseIf RadioGroup5.SelectedIndex = 3 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("ITEMNAME")
                ReportDoc.SetParameterValue("GroupName", "Itemname")
            ElseIf RadioGroup5.SelectedIndex = 4 Then
                myField = ReportDoc.Database.Tables("PURBILLDETAIL").Fields("QTY")
                ReportDoc.SetParameterValue("GroupName", "Qty")
            Else
                myField = ReportDoc.Database.Tables("PURBILLMAIN").Fields("PURCHASEDATE")
                ReportDoc.SetParameterValue("GroupName", "DATE")
            End If

        End If

        ' The first sort field defined in the .rpt is replaced, so each of the four report files
        ' needs at least one sort field defined.
        ReportDoc.DataDefinition.SortFields(0).Field = myField
        ' RadioGroup3 index 0 sorts ascending and 1 descending; any other index keeps the
        ' direction saved in the report file.
        If RadioGroup3.SelectedIndex = 0 Then
            ReportDoc.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
        ElseIf RadioGroup3.SelectedIndex = 1 Then
            ReportDoc.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
        End If
        ' The title starts empty, and each formula branch below sets it together with the
        ' selection formula.
        Dim ReportTitle As String = ""
        With RptForm
            ' RptForm's viewer receives the document before its selection formula is set; the
            ' formula is applied to the viewer rather than to ReportDoc.
            .CrystalReportViewer1.ReportSource = ReportDoc
            '-------------
            If RadioGroup4.SelectedIndex = 0 Then
                .Text = "DETAIL PURCHASE REPORT..."

                ' RadioGroup2 index 0 means no supplier filter; inside it, RadioGroup1 picks none
                ' (0), item name (1) or item code (2).
                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then

                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        ' Apostrophes in the typed name are doubled so the text stays inside the
                        ' quoted literal; an item named Baker's Mix becomes 'Baker''s Mix' in the
                        ' formula.
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        ' The item-code filter compares against ComboBoxEdit3.Text, so a code
                        ' typed by hand works the same as one chosen from the list.
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If

                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    ' Supplier filter on: each item mode gets an extra SUPPLIERNAME condition on
                    ' the supplier combo's text, joined with and.
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"

                    End If

                End If


            ElseIf RadioGroup4.SelectedIndex = 1 Then
                ' The synopsis layout builds exactly the same formulas as the detail layout; only
                ' the window caption and report file differ.
                .Text = "SYNOPSYS PURCHASE REPORT..."


                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then

                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If

                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"

                    End If

                End If

            ElseIf RadioGroup4.SelectedIndex = 2 Then
                ' Summary layout: the item-name and item-code modes produce the same formula as
                ' mode 0, so only the supplier filter narrows the rows.
                .Text = "SUMMARY PURCHASE REPORT..."

                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    End If

                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    ' With the supplier filter on, all three item modes add only the supplier
                    ' condition.
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If

                End If

            ElseIf RadioGroup4.SelectedIndex = 3 Then
                ' The abstract layout uses the detail caption and the full set of item and
                ' supplier filters.
                .Text = "DETAIL PURCHASE REPORT..."

                If RadioGroup2.SelectedIndex = 0 Then
                    If RadioGroup1.SelectedIndex = 0 Then

                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = " {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "#"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "'"
                    End If

                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    If RadioGroup1.SelectedIndex = 0 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemname}='" & ComboBoxEdit1.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    ElseIf RadioGroup1.SelectedIndex = 2 Then
                        ReportTitle = "From " & Format(DateEdit1.DateTime, CSDateFormat) & " To " & Format(DateEdit2.DateTime, CSDateFormat) & " PURCHASE Details..."
                        .CrystalReportViewer1.SelectionFormula = "  {PURBILLMAIN.CompID}=" & MyCompanyID & " and {PURBILLMAIN.Year}='" & CurAcYear & "' and {PURBILLMAIN.PURCHASEDATE} >=#" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "# and {PURBILLMAIN.PURCHASEDATE} <=#" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "# and {PURBILLDETAIL.Itemcode}='" & ComboBoxEdit3.Text.Replace("'", "''") & "' and {PURBILLMAIN.SUPPLIERNAME}='" & ComboBoxEdit2.Text.Replace("'", "''") & "'"
                    End If
                End If

            End If

            ' Title is set last, once the branch has chosen it; every report file opened above is
            ' expected to declare both the Title and GroupName parameters.
            ReportDoc.SetParameterValue("Title", ReportTitle)
            ' The viewer form is shown non-modally, so this form stays usable and another report
            ' can be built while one is open.
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Entering the item-code combo switches the item filter to mode 2 (filter by item code) and
    ''' refills the code list from the database.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        RadioGroup1.SelectedIndex = 2
        ComboBoxEdit3.Properties.Items.Clear()
        Call LoadItemCodes()
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub
End Class
