' Builds profit and loss figures by summing ledger transactions per subgroup or group between the
' dates in DateEdit1 and DateEdit2, and checks whether a ledger sits under the 'Profit & Loss
' Account' subgroup for the current year and company. Each query opens its own connection from the
' MyConnectionString app setting and filters by MyCompanyID. Closing the form by Escape, the close
' box, ToolStripButton4 or the Exit menu runs one shared decision. When Flag is set and PLAmount
' is positive, PLAmount and IsProfit are compared with the result of IsPLTransFound, and the user
' may be offered a FinalAccounts form loaded with them. Refresh rebuilds every control from
' InitializeComponent and reloads settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors


Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by all four close paths, where it must equal a dictionary key for PLAmount to count as
    ''' already matched, and handed to FinalAccounts.LoadFromPL together with PLAmount.
    ''' </summary>
    Private IsProfit As Boolean
    'to check profit/loss companybalance

    Private Function IsPLLedger(ByVal ExLedgerID As Integer) As Boolean
        ' Returns True when at least one row joins the ledger to a group whose SubGroup is 'Profit
        ' & Loss Account' for CurAcYear and the current company; any other ledger ID, including
        ' one that does not exist, gives False.
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(conStr)
            Con.Open()
            Dim rdr As SqlDataReader
            ' The inner join to LedgerMastYear means a ledger with no row for CurAcYear gives
            ' False even when its group is in the Profit & Loss subgroup.
            Dim cmd As New SqlCommand("SELECT LedgerMast.LedgerID, LedgerMast.LedgerName, LedgerMast.GroupID, GrpMast.PrimaryGrp, GrpMast.SubPrimary FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE ledgermast.ledgerid=@LedgerID and GrpMast.SubGroup = 'Profit & Loss Account' AND LedgerMastYear.Year =@Year AND LedgerMast.CompID =@CompID", Con)
            cmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                ' Only whether a row exists matters; no column of the result is read.
                If .HasRows Then
                    Return True
                Else
                    Return False
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Handles Tab and Escape before the base class sees them; every other key passes through
    ''' unchanged.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey( _
    ByVal keyData As Keys) As Boolean
        ' Evaluate the Dialog Key data.
        Select Case keyData
            Case Keys.Tab
                ' Replacing Tab with Keys.None before the base call means the base handler gets no
                ' key, so Tab does not move focus between controls.
                keyData = Keys.None

            Case Keys.Escape
                ' Escape follows the same close decision as the close box, ToolStripButton4 and
                ' the Exit menu.
                If Flag = True Then
                    'Generate Final Accounts Entry
                    If PLAmount > 0 Then
                        ' With Boolean keys the dictionary holds at most two entries, one for True
                        ' and one for False, so the loop runs zero, one or two times.
                        Dim Dic As Dictionary(Of Boolean, Decimal) = IsPLTransFound()
                        For Each kv As KeyValuePair(Of Boolean, Decimal) In Dic
                            ' With PLAmount 5000 and IsProfit True, an entry of True and 5000
                            ' disposes the form silently, while True and 4000 or False and 5000
                            ' leads to the prompt; a matching entry ends the handler, but any
                            ' other entry prompts and the loop moves on.
                            If kv.Key = IsProfit And PLAmount = kv.Value Then
                                Dispose()
                                FlushMemory()
                                Exit Function
                            Else
                                Dim msgg As MsgBoxResult
                                ' Button2, No, is the default, so pressing Enter declines the
                                ' posting.
                                msgg = XtraMessageBox.Show("Would You Like TO POST FINAL ACCOUNT ENTRIES IN JOURNAL..?", "FINAL ACCOUNTS..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                ' XtraMessageBox.Show returns a DialogResult, and DialogResult.Yes
                                ' and MsgBoxResult.Yes share the value 6, so the comparison holds
                                ' for a Yes answer.
                                If msgg = MsgBoxResult.Yes Then
                                    Dim fin As New FinalAccounts
                                    ' FinalAccounts receives the amount and side before it is
                                    ' shown, and this form is disposed only after that hand-over.
                                    fin.LoadFromPL(PLAmount, IsProfit)
                                    fin.Show()
                                    Me.Dispose()
                                    FlushMemory()
                                Else
                                    Dispose()
                                    FlushMemory()
                                End If
                            End If
                        Next
                    Else
                        ' A PLAmount of zero or below closes the form without querying
                        ' IsPLTransFound or prompting.
                        Dispose()
                        FlushMemory()
                    End If
                Else
                    Me.Dispose()
                    FlushMemory()
                End If

        End Select

        ' Reached on every path except the matched-entry exit, even after the form has been
        ' disposed; a Tab arrives here as Keys.None.
        ProcessDialogKey = MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Runs the same decision as the Escape branch of ProcessDialogKey whenever the form is
    ''' closing, including closes started by the other handlers.
    ''' </summary>
    Private Sub PLAc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Flag = True Then
            'Generate Final Accounts Entry
            If PLAmount > 0 Then
                Dim Dic As Dictionary(Of Boolean, Decimal) = IsPLTransFound()
                For Each kv As KeyValuePair(Of Boolean, Decimal) In Dic
                    If kv.Key = IsProfit And PLAmount = kv.Value Then
                        Dispose()
                        FlushMemory()
                        Exit Sub
                    Else
                        Dim msgg As MsgBoxResult
                        msgg = XtraMessageBox.Show("Would You Like TO POST FINAL ACCOUNT ENTRIES IN JOURNAL..?", "FINAL ACCOUNTS..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If msgg = MsgBoxResult.Yes Then
                            Dim fin As New FinalAccounts
                            fin.LoadFromPL(PLAmount, IsProfit)
                            fin.Show()
                            Me.Dispose()
                            FlushMemory()
                        Else
                            Dispose()
                            FlushMemory()
                        End If
                    End If
                Next
            Else
                Dispose()
                FlushMemory()
                Exit Sub
            End If
        Else
            Me.Dispose()
            FlushMemory()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Settings are loaded once here, and again after each rebuild by ToolStripButton1.
    ''' </summary>
    Private Sub PLAc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Same close decision as Escape, triggered from the toolbar.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Flag = True Then
            'Generate Final Accounts Entry
            If PLAmount > 0 Then
                Dim Dic As Dictionary(Of Boolean, Decimal) = IsPLTransFound()
                For Each kv As KeyValuePair(Of Boolean, Decimal) In Dic
                    If kv.Key = IsProfit And PLAmount = kv.Value Then
                        Dispose()
                        FlushMemory()
                        Exit Sub
                    Else
                        Dim msgg As MsgBoxResult
                        msgg = XtraMessageBox.Show("Would You Like TO POST FINAL ACCOUNT ENTRIES IN JOURNAL..?", "FINAL ACCOUNTS..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If msgg = MsgBoxResult.Yes Then
                            Dim fin As New FinalAccounts
                            fin.LoadFromPL(PLAmount, IsProfit)
                            fin.Show()
                            Me.Dispose()
                            FlushMemory()
                        Else
                            Dispose()
                            FlushMemory()
                        End If
                    End If
                Next
            Else
                Dispose()
                FlushMemory()
                Exit Sub
            End If
        Else
            Me.Dispose()
            FlushMemory()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same close decision again, from the Exit menu item.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If Flag = True Then
            'Generate Final Accounts Entry
            If PLAmount > 0 Then
                Dim Dic As Dictionary(Of Boolean, Decimal) = IsPLTransFound()
                For Each kv As KeyValuePair(Of Boolean, Decimal) In Dic
                    If kv.Key = IsProfit And PLAmount = kv.Value Then
                        Dispose()
                        FlushMemory()
                        Exit Sub
                    Else
                        Dim msgg As MsgBoxResult
                        msgg = XtraMessageBox.Show("Would You Like TO POST FINAL ACCOUNT ENTRIES IN JOURNAL..?", "FINAL ACCOUNTS..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If msgg = MsgBoxResult.Yes Then
                            Dim fin As New FinalAccounts
                            fin.LoadFromPL(PLAmount, IsProfit)
                            fin.Show()
                            Me.Dispose()
                            FlushMemory()
                        Else
                            Dispose()
                            FlushMemory()
                        End If
                    End If
                Next
            Else
                Dispose()
                FlushMemory()
                Exit Sub
            End If
        Else
            Me.Dispose()
            FlushMemory()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to its initial state by disposing the designer components and every child
    ''' control, then recreating them with InitializeComponent.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' holds the next control and the loop ends when Count reaches zero.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        ' After the rebuild, Flag is cleared, the title is reset and GroupControl2 is hidden
        ' before LoadSettings runs on the new controls.
        Flag = False
        Me.Text = FText("Trading, Profit & Loss Account")
        GroupControl2.Visible = False
        LoadSettings()

    End Sub

    ''' <summary>
    ''' Delegates to ToolStripButton1 so the menu and toolbar share one refresh path.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Delegates to ToolStripButton3, which holds the print logic.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub
    ''' <summary>
    ''' Returns the net movement of one subgroup within one SubPrimary between the two dates, with
    ''' the sign chosen so that the balance usual for that side comes out positive.
    ''' </summary>
    Private Function GetSubGroupAmount(ByVal SubPrimary As String, ByVal SubGroupName As String, ByVal IsExpense As Boolean) As Decimal
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(conStr)
            Con.Open()
            Dim rdr As SqlDataReader
            Dim cmdStr As String = ""
            If IsExpense = True Then
                ' Expense side is debit minus credit: debits of 1200 and credits of 200 give 1000;
                ' the income query below turns the same entries into -1000.
                cmdStr = "SELECT SUM(TransData.Debit - TransData.Credit) AS DAmt FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE TransData.CompID=@CompID and GrpMast.SubPrimary=@SubPrimary and (TransData.Date >= @FromDate) AND (TransData.Date <=@ToDate) AND (GrpMast.SubGroup = @SubGroup) GROUP BY GrpMast.SubGroup"
            Else
                cmdStr = "SELECT SUM(TransData.Credit - TransData.Debit) AS DAmt FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE TransData.CompID=@CompID and GrpMast.SubPrimary=@SubPrimary and (TransData.Date >= @FromDate) AND (TransData.Date <=@ToDate) AND (GrpMast.SubGroup = @SubGroup) GROUP BY GrpMast.SubGroup"
            End If
            ' Grouping by SubGroup while filtering on a single SubGroup yields at most one row.
            Dim cmd As New SqlCommand(cmdStr, Con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@SubPrimary", If(SubPrimary, ""))
            ' Both dates are sent as date values with no time part and both bounds are
            ' inclusive.
            cmd.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
            cmd.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
            cmd.Parameters.AddWithValue("@SubGroup", If(SubGroupName, ""))
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Dim iAmt As Decimal
            ' When no transaction matches or the sum is NULL, iAmt stays at the Decimal default of
            ' 0.
            If rdr.HasRows Then
                rdr.Read()
                If Not IsDBNull(rdr("damt")) Then
                    iAmt = rdr("damt")
                End If
            End If
            ' Only the subgroup named exactly "Opening Stock" adds the year's opening balances to
            ' the period movement.
            If SubGroupName = "Opening Stock" Then
                Dim cmdDr As SqlDataReader
                ' This total is limited by company, year and the Opening Stock subgroup only, not
                ' by SubPrimary or the date range, so it covers every Opening Stock ledger of the
                ' company for CurAcYear.
                Dim cmdDR0 As New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS OPStock FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup = 'Opening Stock') AND (LedgerMastYear.Year =@Year) AND LedgerMast.CompID =@CompID", Con)
                cmdDR0.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmdDR0.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmdDr = cmdDR0.ExecuteReader(CommandBehavior.CloseConnection)
                With cmdDr
                    If .HasRows Then
                        cmdDr.Read()
                        If Not IsDBNull(cmdDr("OPStock")) Then
                            iAmt = iAmt + cmdDr!OPStock
                        End If
                    End If
                End With
            End If
            ' The Using block disposes the connection after the value is returned.
            Return iAmt
        End Using
    End Function
    ''' <summary>
    ''' Same as GetSubGroupAmount, but the totals are limited to the named group.
    ''' </summary>
    Private Function GetGroupAmount(ByVal SubPrimary As String, ByVal SubGroupName As String, ByVal GroupName As String, ByVal IsExpense As Boolean) As Decimal
        ' SubGroupName does not filter the main query here; it only decides whether the opening
        ' balances are added.
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(conStr)
            Con.Open()
            Dim rdr As SqlDataReader
            Dim cmdStr As String = ""
            If IsExpense = True Then
                ' GroupName is matched against GrpMast.GroupName in this query.
                cmdStr = "SELECT SUM(TransData.Debit - TransData.Credit) AS DAmt FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE TransData.CompID=@CompID and GrpMast.SubPrimary=@SubPrimary and (TransData.Date >= @FromDate) AND (TransData.Date <=@ToDate) AND (GrpMast.GroupName = @GroupName) GROUP BY GrpMast.GroupName"
            Else
                cmdStr = "SELECT SUM(TransData.Credit - TransData.Debit) AS DAmt FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE TransData.CompID=@CompID and GrpMast.SubPrimary=@SubPrimary and (TransData.Date >= @FromDate) AND (TransData.Date <=@ToDate) AND (GrpMast.GroupName = @GroupName) GROUP BY GrpMast.GroupName"
            End If
            Dim cmd As New SqlCommand(cmdStr, Con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@SubPrimary", If(SubPrimary, ""))
            ' Same inclusive, date-only bounds as GetSubGroupAmount.
            cmd.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
            cmd.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
            cmd.Parameters.AddWithValue("@GroupName", If(GroupName, ""))
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Dim iAmt As Decimal
            If rdr.HasRows Then
                rdr.Read()
                If Not IsDBNull(rdr("damt")) Then
                    iAmt = rdr("damt")
                End If
            End If
            ' Unlike GetSubGroupAmount, the opening balances added here come only from ledgers in
            ' the named group.
            If SubGroupName = "Opening Stock" Then
                Dim cmdDr As SqlDataReader
                Dim cmdDR0 As New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS OPStock FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.GroupName=@GroupName and (GrpMast.SubGroup = 'Opening Stock') AND (LedgerMastYear.Year =@Year) AND LedgerMast.CompID =@CompID", Con)
                cmdDR0.Parameters.AddWithValue("@GroupName", If(GroupName, ""))
                cmdDR0.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmdDR0.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmdDr = cmdDR0.ExecuteReader(CommandBehavior.CloseConnection)
                With cmdDr
                    If .HasRows Then
                        cmdDr.Read()
                        If Not IsDBNull(cmdDr("OPStock")) Then
                            iAmt = iAmt + cmdDr!OPStock
                        End If
                    End If
                End With
            End If
            ' Returns 0 when neither query found a value, otherwise the period movement plus any
            ' opening balances.
            Return iAmt
        End Using
    End Function
End Class
