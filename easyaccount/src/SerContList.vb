' Shows a month-by-month grid of service contract visits for one company's clients and can export
' that grid to Excel. The user sets a start and end date (each snapped to a whole month), picks
' all clients or one client chosen from a filtered party list, and presses SimpleButton1 to build
' the grid. The form shares CustomerID and UseCustSupList between the party picker and the report
' query. Load must set the adapter's connection string before any party lookup runs, and
' ToolStripButton1 rebuilds the whole form and repeats that setup.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Public Class SerContList
    ''' <summary>
    ''' Party ID of the client picked in TextEdit1_KeyDown; the report reads it only when
    ''' RadioGroup1 is on its second option. It stays 0 until a party is chosen.
    ''' </summary>
    Dim CustomerID As Integer = 0
    ''' <summary>
    ''' Set from CheckIfSupCustListTogether at load or reset. False pairs "Customer" with
    ''' "Contractor" in the party lookups, and True pairs it with "Supplier".
    ''' </summary>
    Dim UseCustSupList As Boolean

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab becomes Keys.None before the base call, so the form never moves focus on Tab itself.
        ' The KeyDown handlers below treat Tab like Enter and set the next focus on their own.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim result As MsgBoxResult
            result = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged

    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole text is selected, the selection is collapsed so the next keystroke
        ' doesn't overwrite the full date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Snaps the start to day 1 of its month, e.g. day 17 of month 3 becomes day 1 of month
            ' 3, so the range starts at a whole month.
            DateEdit1.DateTime = CDate("01" & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime))
            DateEdit2.Focus()
        End If
    End Sub

    Private Sub SerContList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form by disposing every child control and running InitializeComponent again.
        ' The lines after it repeat the Load setup because the new adapter and controls start
        ' empty.
        components.Dispose()
        ' Disposing a control removes it from Controls, so the loop always takes index 0 until
        ' none are left.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        Me.Text = FText("Clients Service List")
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        UseCustSupList = CheckIfSupCustListTogether()
        DateEdit1.Focus()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' Focusing the box shows the party list at once: an empty box loads every party of both
        ' types, and text filters by name.
        PartyMastQueryDataGridView.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit1.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit1.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Error 13 resumes at the next statement, and any other error is shown as number and
        ' description.
        On Error GoTo L0

        ' Up and Down move into the list only when it has rows, so the user can arrow through
        ' matches.
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Takes the name and party ID from the grid's current row. CustomerID is what
                    ' the single-client report filters on.
                    TextEdit1.Text = .Item("namecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    SimpleButton1.Focus()
                End With
            Else
                ' Clearing the text fires TextChanged, which reloads the unfiltered party list.
                ' Timer1 is switched on here and off again once a party is picked.
                TextEdit1.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit1.Focus()
            End If
        End If
        Exit Sub
L0:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub SerContList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Clients Service List")
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        UseCustSupList = CheckIfSupCustListTogether()
    End Sub

    ''' <summary>
    ''' Refills the party list on every text change, using the same type pairs as the GotFocus
    ''' handler, so the list narrows as the user types.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        PartyMastQueryDataGridView.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit1.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit1.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Snaps the end to the last day of its month using DaysInMonth, e.g. February of a
            ' leap year gives day 29. This way the inclusive <= @ToMonth test covers the whole
            ' final month.
            DateEdit2.DateTime = CDate(System.DateTime.DaysInMonth(Year(DateEdit2.DateTime), Month(DateEdit2.DateTime)) & "/" & Month(DateEdit2.DateTime) & "/" & Year(DateEdit2.DateTime))
            RadioGroup1.Focus()
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The grid is rebuilt from scratch each time: four fixed columns at indices 0–3, then one
        ' column per month.
        With DataGridView1
            .Columns.Clear()
            .Columns.Add("SlNoCol", "SlNo")
            .Columns("SlNoCol").Width = 50
            .Columns.Add("ClientsCol", "Clients")
            .Columns("ClientsCol").Width = 180
            .Columns.Add("PAreaCol", "Area")
            .Columns("PAreaCol").Width = 150
            .Columns.Add("RepNameCol", "Rep.Name")
            .Columns("RepNameCol").Width = 100

            Dim colMonth As Date = DateEdit1.DateTime
            ' Whole-month difference; the loop adds imonth + 1 columns. For example, a start in
            ' month 1 and an end in month 3 of the same year give imonth = 2 and three columns _1,
            ' _2, _3, headed in MMM-yy form.
            Dim imonth As Integer = DateDiff(DateInterval.Month, DateEdit1.DateTime, DateEdit2.DateTime)

            For i As Integer = 1 To imonth + 1
                .Columns.Add("_" & i, Format(colMonth, "MMM-yy"))
                .Columns("_" & i).Width = 55
                colMonth = DateAdd(DateInterval.Month, 1, colMonth)
            Next
            Dim rowPos As Integer = 0
            Dim colPos As Integer = 0
            Dim strConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using connection As New SqlConnection(strConnectionString)
                connection.Open()
                Dim sql As String = ""
                ' Index 0 lists every client with a contract month in range, and index 1 limits
                ' that to CustomerID. GROUP BY folds each bill's many month rows into one row per
                ' bill.
                If RadioGroup1.SelectedIndex = 0 Then
                    sql = "SELECT SerContractMain.CustomerName, SerContractMain.Area, SerContractMain.Place, SerContractMain.SalesManName, SerContractMain.ServiceBillID" _
                    & " FROM SerContractMain INNER JOIN SerContractMonths ON SerContractMain.ServiceBillID=SerContractMonths.ServiceBillID" _
                    & " WHERE SerContractMain.CompID = @CompID AND SerContractMonths.month >= @FromMonth AND SerContractMonths.month <= @ToMonth GROUP BY SerContractMain.CustomerName, SerContractMain.Area, SerContractMain.Place, SerContractMain.SalesManName, SerContractMain.ServiceBillID "
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    sql = "SELECT SerContractMain.CustomerName, SerContractMain.Area, SerContractMain.Place, SerContractMain.SalesManName, SerContractMain.ServiceBillID" _
                    & " FROM SerContractMain INNER JOIN SerContractMonths ON SerContractMain.ServiceBillID=SerContractMonths.ServiceBillID" _
                    & " WHERE sercontractmain.customerid = @CustomerID and SerContractMain.CompID = @CompID AND SerContractMonths.month >= @FromMonth AND SerContractMonths.month <= @ToMonth GROUP BY SerContractMain.CustomerName, SerContractMain.Area, SerContractMain.Place, SerContractMain.SalesManName, SerContractMain.ServiceBillID "
                End If
                Dim command As New SqlCommand(sql, connection)
                ' @CustomerID is added in both cases; the all-clients query simply doesn't
                ' reference it.
                command.Parameters.AddWithValue("@CustomerID", CustomerID)
                command.Parameters.AddWithValue("@CompID", MyCompanyID)
                command.Parameters.AddWithValue("@FromMonth", DateEdit1.DateTime.Date)
                command.Parameters.AddWithValue("@ToMonth", DateEdit2.DateTime.Date)
                ' CloseConnection closes the connection when this reader closes. The per-month
                ' commands below run on the same connection while this reader is still open.
                Dim dataReader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                If dataReader.HasRows Then
                    While dataReader.Read
                        .Rows.Add()
                        .Item("SlNoCol", rowPos).Value = rowPos + 1
                        .Item("ClientsCol", rowPos).Value = dataReader("CustomerName")
                        .Item("RepNameCol", rowPos).Value = dataReader("SalesManName")
                        ' Area and Place are joined with no separator into one cell.
                        .Item("PAreaCol", rowPos).Value = dataReader("Area") & dataReader("Place")
                        ' Month cells start at column index 4, after the four fixed columns.
                        colPos = 4
                        For i As Integer = 1 To imonth + 1
                            Dim lsql As String = "SELECT SerContractMonths.SerType FROM SerContractMonths INNER JOIN SerContractMain ON SerContractMain.ServiceBillID=SerContractMonths.ServiceBillID WHERE Month(SerContractMonths.month) = @Month And Year(SerContractMonths.month) = @Year and sercontractmain.servicebillid = @ServiceBillID and SerContractMain.CompID = @CompID"
                            Using lcommand As New SqlCommand(lsql, connection)
                            ' The month and year come back from the column header: "01/" plus the
                            ' MMM-yy text is parsed as a date. The header format set above must
                            ' stay parseable this way.
                            lcommand.Parameters.AddWithValue("@Month", Month(CDate("01/" & .Columns(colPos).HeaderText)))
                            lcommand.Parameters.AddWithValue("@Year", Year(CDate("01/" & .Columns(colPos).HeaderText)))
                            lcommand.Parameters.AddWithValue("@ServiceBillID", dataReader("servicebillid"))
                            lcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Using ldatareader As SqlDataReader = lcommand.ExecuteReader()
                            ' Only the first SerType found for that bill and month is shown. A
                            ' month with no match stays blank.
                            If ldatareader.HasRows Then
                                ldatareader.Read()
                                .Item(colPos, rowPos).Value = ldatareader("sertype")
                            End If
                            End Using
                            End Using
                            colPos = colPos + 1
                        Next
                        rowPos = rowPos + 1
                    End While
                End If
            End Using
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab on the first option goes straight to the report button. On the second option it
    ''' goes to the party box, since a client must be picked first.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup1.SelectedIndex = 0 Then
                SimpleButton1.Focus()
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                TextEdit1.Focus()
            End If

        End If
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The export runs only if HaveRight allows the "RExcel" command for this form's name.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    Private Sub ExportExcel(ByVal DGV As System.Windows.Forms.DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim lcolpos As Integer
        ' Starts a new visible Excel instance through late binding and fills the active sheet of a
        ' new workbook.
        Dim objApp_Late1 As Microsoft.Office.Interop.Excel.Application = CreateObject("Excel.Application")
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oRange As Microsoft.Office.Interop.Excel.Range

        objApp_Late1.Visible = True
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook
        workbook = objApp_Late1.Workbooks.Add
        oSheet = workbook.ActiveSheet

        Dim RowPos As Integer = 1

        ' Row 1 holds the company name, merged across as many columns as the grid has.
        oRange = oSheet.Range("A" & RowPos, "A" & RowPos).Resize(, DGV.ColumnCount)
        With oRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        oRange = Nothing
        ' The title goes in row 3 and the header row in row 5, which is shaded and bold. Data
        ' starts in row 6, so grid row i lands in sheet row 6 + i.
        RowPos = RowPos + 2

        oRange = oSheet.Range("A" & RowPos, "A" & RowPos).Resize(, DGV.ColumnCount)
        With oRange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "GENERAL CHECKUP & PREVENTIVE MAINTAINANCE FOR AMC CLIENTS FROM DATE " & DateEdit1.Text & " TO " & DateEdit2.Text
        End With
        oRange = Nothing
        RowPos = RowPos + 2

        oRange = oSheet.Range("A" & RowPos, "A" & RowPos).Resize(, DGV.ColumnCount)
        With oRange
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        oRange = Nothing

        For i = 0 To DGV.ColumnCount - 1
            oSheet.Cells(RowPos, i + 1).value = DGV.Columns(i).HeaderText
        Next
        RowPos = RowPos + 1
        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    ' Each cell is written as trimmed text, so an empty month cell becomes an
                    ' empty string.
                    oSheet.Cells(i + RowPos, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        ' The right edge of the border range is Chr of this value, a single letter. It grows with
        ' the number of month columns, in step with the same DateDiff used to build the grid.
        lcolpos = DateDiff(DateInterval.Month, DateEdit1.DateTime, DateEdit2.DateTime) + 69

        ' The For loop above leaves i at DGV.RowCount, so this range starts at the header row and
        ' is RowCount + 1 rows tall.
        oRange = oSheet.Range("A" & RowPos - 1, Chr(lcolpos) & RowPos - 1).Resize(i + 1)
        oRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        ' Autofits every column the grid spans, starting from column A.
        oRange = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount)
        oRange.EntireColumn.AutoFit()

        ' UserControl hands the workbook to the user, so Excel stays open after the references
        ' below are dropped.
        objApp_Late1.UserControl = True
        objApp_Late1.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized

        oRange = Nothing
        oSheet = Nothing
        workbook = Nothing
        objApp_Late1 = Nothing
    End Sub


End Class
