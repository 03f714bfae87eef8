' Lets the user pick a ledger by typing into a search box that filters a ledger grid. It then
' loads that ledger's transactions for a chosen date-range row, headed by an opening balance, and
' can print them as a Crystal report. Picking a ledger with Enter or Tab sets the shared LedgerID
' and IsCashGroup values. The period grid's handler and the print button both depend on those
' values, so the pick must happen first. Printing copies the transaction grid into rpttable inside
' one transaction before the report is opened.
Imports System.Data.SqlClient
Imports DevExpress.Utils

Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every edit, so each keystroke re-queries the ledger list. Showing the grid here
    ''' reopens the list after a previous pick hid it.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        ' A blank or whitespace-only box loads every ledger for the current company and year
        ' instead of filtering.
        If Trim(TextEdit1.Text) = "" Then
            Try
                TALedMastQuery.FillByAllLedger(EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ' The untrimmed text is passed as the match value.
                TALedMastQuery.FillByAllLedgerLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                ' Both values are read by column name from the current row before the grid is
                ' hidden.
                LedgerID = .Item("qledgerid", .CurrentRow.Index).Value
                TextEdit1.Text = .Item("qledgername", .CurrentRow.Index).Value
            End With
            ' This must follow the name assignment above. Setting TextEdit1.Text fires
            ' TextChanged, which makes the grid visible again and refills it with ledgers matching
            ' the chosen name.
            LedMastQueryDataGridView.Visible = False

            ' The flag is kept on the form so DataGridView1_KeyDown can later choose between the
            ' cash and non-cash balance and loading routines.
            IsCashGroup = CurBalance.IsCashGrp(LedgerID)

            LedgerOpBalance(LedgerID)
            GetLedgerPlaceName(LedgerID)
            Timer1.Enabled = False

            ' Focus goes to the first period cell when the period grid is shown; otherwise it goes
            ' straight to the transaction grid.
            If DataGridView1.Visible = True Then
                With DataGridView1
                    .CurrentCell = .Item(0, 0)
                    .Focus()
                End With
            Else

                With TransDataDataGridView
                    .CurrentCell = .Item(0, 0)
                    .Focus()
                End With

            End If

        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim curBal As Decimal = 0
            Dim curDrCr As String = ""
            ' Marking the key handled stops the grid's default Enter/Tab navigation from moving
            ' off the selected period row.
            e.Handled = True

            With TransDataDataGridView
                ' Clearing and then adding one row reserves row 0 for the opening balance, ahead
                ' of the rows loaded below.
                .Rows.Clear()
                .Rows.Add()
                .Item("detailscol", 0).Value = "Opening Balance...."
                If IsCashGroup = False Then
                    Dim dic As Dictionary(Of Decimal, String) = CurBalance.PreLedBalance(LedgerID, DataGridView1.Item("fromdatecol", DataGridView1.CurrentRow.Index).Value)
                    ' The loop keeps the last entry. An empty dictionary leaves curBal at 0 and
                    ' curDrCr empty, so neither amount cell is filled. For example, {1500.5: "Dr"}
                    ' puts 1500.50 in debitcol.
                    For Each kvp As KeyValuePair(Of Decimal, String) In dic
                        curBal = FormatNumber(kvp.Key, 2)
                        curDrCr = kvp.Value
                    Next
                    If curDrCr = "Dr" Then
                        .Item("debitcol", 0).Value = curBal
                    ElseIf curDrCr = "Cr" Then
                        .Item("creditcol", 0).Value = curBal
                    End If
                Else
                    ' Cash-group ledgers take their opening balance from PreCashBalance; Dr still
                    ' maps to debit and Cr to credit.
                    Dim dic As Dictionary(Of Decimal, String) = CurBalance.PreCashBalance(LedgerID, DataGridView1.Item("fromdatecol", DataGridView1.CurrentRow.Index).Value)
                    For Each kvp As KeyValuePair(Of Decimal, String) In dic
                        curBal = FormatNumber(kvp.Key, 2)
                        curDrCr = kvp.Value
                    Next
                    If curDrCr = "Cr" Then
                        .Item("creditcol", 0).Value = curBal
                    ElseIf curDrCr = "Dr" Then
                        .Item("debitcol", 0).Value = curBal
                    End If
                End If
            End With
            If IsCashGroup = False Then
                LoadExceptCashDBContent(DataGridView1.Item("fromdatecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("todatecol", DataGridView1.CurrentRow.Index).Value)
            Else
                LoadCashDBContent(DataGridView1.Item("fromdatecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("todatecol", DataGridView1.CurrentRow.Index).Value)
            End If
            PanelControl1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The rights check runs before any database work starts.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Any error from here on jumps to PROC_ERR.
        On Error GoTo PROC_ERR
        Dim conString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(conString)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim trans As SqlTransaction = conn.BeginTransaction
        cmd.Transaction = trans

        ' Emptying and refilling rpttable share one transaction, so a failure part-way rolls the
        ' table back to its earlier contents.
        cmd.CommandText = "DELETE FROM rpttable"
        cmd.ExecuteNonQuery()
        With TransDataDataGridView
            If .RowCount > 0 Then
                For i As Integer = 0 To .RowCount - 1
                    cmd.CommandText = "INSERT INTO [dbo].[rpttable] ([date], [fld1], [amt1], [amt2], [amt3])" & "VALUES (@date, @fld1, @amt1, @amt2, @amt3);"
                    cmd.Parameters.Clear()
                    ' CStr of an empty cell gives Nothing, and If() turns that into empty text for
                    ' the parameter.
                    cmd.Parameters.AddWithValue("@date", If(CStr(.Item("datecol", i).Value), ""))
                    cmd.Parameters.AddWithValue("@fld1", If(CStr(.Item("detailscol", i).Value), ""))
                    ' CDec of an empty cell gives 0. The opening-balance row therefore stores 0 in
                    ' whichever amount column it left blank.
                    cmd.Parameters.AddWithValue("@amt1", CDec(.Item("debitcol", i).Value))
                    cmd.Parameters.AddWithValue("@amt2", CDec(.Item("creditcol", i).Value))
                    cmd.Parameters.AddWithValue("@amt3", If(CStr(.Item("balancecol", i).Value), ""))
                    cmd.ExecuteNonQuery()
                Next
            End If
        End With
        trans.Commit()
        trans = Nothing : cmd = Nothing
        conn.Close()
        conn.Dispose()

        Dim myreportD As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        myreportD.FileName = Application.StartupPath & "\Reports\ReportLedger.rpt"
        myreportD.ReportOptions.EnableSaveDataWithReport = False
        Dim aTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim LogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Each report table is pointed at the application's server and database. The local
        ' SQLEXPRESS instance uses Windows authentication, and any other server uses the stored
        ' SQL credentials.
        For Each aTable In myreportD.Database.Tables
            LogonInfo = aTable.LogOnInfo
            With LogonInfo.ConnectionInfo
                .ServerName = GetServerName()
                .DatabaseName = GetDBPathName()
                If .ServerName = ".\SQLEXPRESS" Then
                    .Password = ""
                    .UserID = ""
                    .IntegratedSecurity = True
                Else
                    .Password = SQLPassword
                    .UserID = SQLUserName
                    .IntegratedSecurity = False
                End If
            End With
            aTable.ApplyLogOnInfo(LogonInfo)
        Next

        ' The report's date range comes from the two date pickers, not from the period row used to
        ' fill the grid.
        myreportD.SetParameterValue("frdate", DateEdit1.DateTime)
        myreportD.SetParameterValue("todate", DateEdit2.DateTime)
        myreportD.SetParameterValue("ledid", LedgerID)
        myreportD.SetParameterValue("compid", MyCompanyID)
        With My.Forms.RptForm
            .Text = "Ledger Details of " & TextEdit1.Text & "..."
            .CrystalReportViewer1.ReportSource = myreportD
            .Show()
        End With

        Exit Sub
PROC_ERR:
        ' After a successful commit, trans has been set to Nothing. An error in the report stage
        ' therefore skips the rollback and only shows the message.
        If trans IsNot Nothing Then trans.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TransDataDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransDataDataGridView.CellContentClick

    End Sub
End Class
