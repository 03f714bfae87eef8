' Builds a trial balance for the current company and accounting year into DataGridView1, lets the
' user open a row's detail, and prints the ledger rows as fixed-width text. LoadGrpLedData1 reads
' subgroup totals and, depending on TrBalGrpType, nests group and ledger rows under each subgroup,
' then totals the debit and credit columns into the labels. The menu and toolbar handlers set
' TrBalGrpType before reloading, so that field must be assigned before a load. The reload handlers
' dispose and recreate every control, then load again. PrintLedgerBook pages the visible ledger
' rows with running totals, shows the text in TextBox1 and writes it to a file.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

#Region "LoadGrpLedData"

    ''' <summary>
    ''' Fills the grid in up to three indented levels: subgroup, then group, then ledger. myrow
    ''' tracks the row being written. Subgroup and group balances are credit minus debit, so a
    ''' positive value means a credit balance. Ledger balances are debit minus credit, so a negative
    ''' value is shown as Cr.
    ''' </summary>
    Private Function LoadGrpLedData1(ByVal ToDate As Date)

        ' Error 13 is the Visual Basic type-mismatch error, for example when a DBNull balance is
        ' compared with zero. It resumes at the next statement, so that cell is simply left empty;
        ' any other error is shown in a message box and the load stops.
        On Error GoTo InitErrorHandler
        Dim ConnectionString As String

        Dim myrow As Integer = 0
        ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim TotalDebit, TotalCredit As Decimal

        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            ' The grid must start empty because myrow begins at 0 and is used as the index of the
            ' row that each Rows.Add creates.
            DataGridView1.Rows.Clear()
            ' With TransData credits of 500 and debits of 200 up to ToDate for one subgroup,
            ' BALAMT is 300. That goes to CreditCol as 300; a BALAMT of -300 would go to DebitCol
            ' instead. A zero balance fills neither column.
            Dim cmd As New SqlCommand("SELECT GrpMast.SubGroup, SUM(transdata.credit-transdata.debit)BALAMT FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID LEFT OUTER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE transdata.date <= @ToDate and transdata.Year = @Year AND LedgerMastYear.Year = @Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.SubGroup", cn)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                Do While dr.Read
                    With DataGridView1
                        .Rows.Add()

                        .Item("DetailsCol", myrow).Value = dr("SubGroup")
                        .Item("DetailsCol", myrow).Style.ForeColor = Color.DarkGoldenrod

                        If dr("balamt") > 0 Then
                            .Item("CreditCol", myrow).Value = Math.Abs(dr("balamt"))
                            .Item("CreditCol", myrow).Style.ForeColor = Color.DarkGoldenrod
                        ElseIf dr("balamt") < 0 Then
                            .Item("DebitCol", myrow).Value = Math.Abs(dr("balamt"))
                            .Item("DebitCol", myrow).Style.ForeColor = Color.DarkGoldenrod
                        End If

                        ' In "Group" mode only subgroup rows are written. "SubGroup" adds group
                        ' rows under each subgroup. Any other value, such as "Ledgers", also adds
                        ' ledger rows.
                        If TrBalGrpType <> "Group" Then

                            ' This runs while dr is still open on the same connection. SqlClient
                            ' allows that only when the connection string enables Multiple Active
                            ' Result Sets.
                            Dim CMD1 As New SqlCommand("SELECT GrpMast.Groupname, grpmast.groupid, SUM(transdata.credit-transdata.debit)BALAMT FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID LEFT OUTER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE transdata.date <= @ToDate and grpmast.subgroup = @SubGroup and transdata.Year = @Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.Groupname, grpmast.groupid", cn)
                            CMD1.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            CMD1.Parameters.AddWithValue("@SubGroup", dr("subgroup").ToString())
                            CMD1.Parameters.AddWithValue("@Year", CurAcYear)
                            CMD1.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Dim dr1 As SqlDataReader = CMD1.ExecuteReader
                            If dr1.HasRows Then
                                Do While dr1.Read()
                                    If Not IsDBNull(dr1("groupname")) Then
                                        ' Nested rows increment myrow before adding, so each one
                                        ' lands just below the row written last.
                                        myrow = myrow + 1

                                        .Rows.Add()
                                        ' Ten spaces indent group names under their subgroup;
                                        ' ledger names get twenty.
                                        .Item("DetailsCol", myrow).Value = "          " & dr1("groupname")
                                        .Item("DetailsCol", myrow).Style.ForeColor = Color.Blue
                                        .Item("grpidcol", myrow).Value = dr1("groupid")
                                        ' IsLedgerRow holds the text "True" or "False".
                                        ' DataGridView1_KeyDown converts it with CBool to decide
                                        ' which view to open.
                                        .Item("IsLedgerRow", myrow).Value = "False"

                                        If dr1("balamt") > 0 Then
                                            ' Group balances go into the text column GrpTotCol
                                            ' with a Cr/Dr suffix, not into DebitCol or CreditCol,
                                            ' so the grand totals do not count them again.
                                            .Item("GrpTotCol", myrow).Value = Format(Math.Abs(dr1("balamt")), CSGenDecNos) & " " & "Cr"
                                            .Item("GrpTotCol", myrow).Style.ForeColor = Color.Blue
                                        ElseIf dr1("balamt") < 0 Then
                                            .Item("GrpTotCol", myrow).Value = Format(Math.Abs(dr1("balamt")), CSGenDecNos) & " " & "Dr"
                                            .Item("GrpTotCol", myrow).Style.ForeColor = Color.Blue
                                        End If

                                        If TrBalGrpType <> "SubGroup" Then

                                            ' Filters on the current subgroup and on both the id
                                            ' and the name of the current group, so only that
                                            ' group's ledgers are listed.
                                            Dim CMD2 As New SqlCommand("SELECT SUM(transdata.debit-transdata.credit) DrCrBal, transdata.ledgername, transdata.ledgerid FROM transdata INNER JOIN LedgerMast ON transdata.ledgerid = LedgerMast.ledgerid INNER JOIN grpmast ON LedgerMast.groupID = grpmast.groupID WHERE transdata.date <= @ToDate and grpmast.subgroup = @SubGroup and grpmast.groupid = @GroupID and grpmast.groupname = @GroupName and transdata.Year = @Year AND transdata.CompID = @CompID GROUP BY transdata.ledgername, transdata.ledgerid ", cn)
                                            CMD2.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                            CMD2.Parameters.AddWithValue("@SubGroup", dr("subgroup").ToString())
                                            CMD2.Parameters.AddWithValue("@GroupID", dr1("groupid"))
                                            CMD2.Parameters.AddWithValue("@GroupName", dr1("groupname").ToString())
                                            CMD2.Parameters.AddWithValue("@Year", CurAcYear)
                                            CMD2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            Dim dr2 As SqlDataReader = CMD2.ExecuteReader
                                            If dr2.HasRows Then
                                                Do While dr2.Read()
                                                    myrow = myrow + 1

                                                    .Rows.Add()
                                                    .Item("DetailsCol", myrow).Value = "                    " & dr2("ledgername")
                                                    .Item("ledidcol", myrow).Value = dr2("ledgerid")
                                                    .Item("IsLedgerRow", myrow).Value = "True"

                                                    ' The sign is the reverse of the group query: debit
                                                    ' 200 and credit 500 give DrCrBal -300, shown as 300
                                                    ' Cr using the CSGenDecNos format.
                                                    If dr2("drcrbal") < 0 Then
                                                        .Item("LedTotCol", myrow).Value = Format(Math.Abs(dr2("drcrbal")), CSGenDecNos) & " " & "Cr"
                                                    ElseIf dr2("drcrbal") > 0 Then
                                                        .Item("LedTotCol", myrow).Value = Format(Math.Abs(dr2("drcrbal")), CSGenDecNos) & " " & "Dr"
                                                    End If
                                                Loop
                                            End If
                                        End If
                                    Else
                                        .Item("grpidcol", myrow).Value = dr1("groupid")
                                        .Item("IsLedgerRow", myrow).Value = "False"
                                        If dr1("balamt") > 0 Then
                                            .Item("CreditCol", myrow).Value = Math.Abs(dr1("balamt"))
                                        ElseIf dr1("balamt") < 0 Then
                                            .Item("DebitCol", myrow).Value = Math.Abs(dr1("balamt"))
                                        End If

                                        If TrBalGrpType <> "SubGroup" Then
                                            Dim CMD2 As New SqlCommand("SELECT SUM(transdata.debit-transdata.credit) DrCrBal, transdata.ledgername, transdata.ledgerid FROM transdata INNER JOIN LedgerMast ON transdata.ledgerid = LedgerMast.ledgerid INNER JOIN grpmast ON LedgerMast.groupID = grpmast.groupID WHERE transdata.date <= @ToDate and grpmast.subgroup = @SubGroup and transdata.Year = @Year AND transdata.CompID = @CompID GROUP BY transdata.ledgername, transdata.ledgerid ", cn)
                                            CMD2.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                            CMD2.Parameters.AddWithValue("@SubGroup", dr("subgroup").ToString())
                                            CMD2.Parameters.AddWithValue("@Year", CurAcYear)
                                            CMD2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            Dim dr2 As SqlDataReader = CMD2.ExecuteReader
                                            If dr2.HasRows Then
                                                Do While dr2.Read()
                                                    myrow = myrow + 1

                                                    .Rows.Add()
                                                    .Item("DetailsCol", myrow).Value = "                    " & dr2("ledgername")
                                                    .Item("ledidcol", myrow).Value = dr2("ledgerid")

                                                    .Item("IsLedgerRow", myrow).Value = "True"

                                                    If dr2("drcrbal") < 0 Then
                                                        .Item("LedTotCol", myrow).Value = Format(Math.Abs(dr2("drcrbal")), CSGenDecNos) & " " & "Cr"
                                                    ElseIf dr2("drcrbal") > 0 Then
                                                        .Item("LedTotCol", myrow).Value = Format(Math.Abs(dr2("drcrbal")), CSGenDecNos) & " " & "Dr"
                                                    End If
                                                Loop
                                            End If
                                        End If

                                    End If

                                Loop

                            End If
                        End If
                        ' Moves past the last row written for this subgroup. For example, a
                        ' subgroup at row 0 with two groups of one ledger each fills rows 0 to 4,
                        ' and the next subgroup starts at 5.
                        myrow = myrow + 1
                    End With
                Loop

            End If

            ' Only DebitCol and CreditCol are summed. Empty cells are caught as type mismatches
            ' and skipped by the error handler.
            For myrow = 0 To DataGridView1.RowCount - 1
                TotalDebit = TotalDebit + DataGridView1.Item("DebitCol", myrow).Value
                TotalCredit = TotalCredit + DataGridView1.Item("CreditCol", myrow).Value
            Next

            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, TotalDebit)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, TotalCredit)

            ' Label3 shows how far debits exceed credits, and Label4 how far credits exceed
            ' debits. Label5 is shown with either one. With debits of 1000 and credits of 900,
            ' Label3 shows 100. When the totals are equal, all three labels are hidden.
            If TotalDebit > TotalCredit Then
                Label3.Visible = True
                Label4.Visible = False
                Label5.Visible = True
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, TotalDebit - TotalCredit)
            ElseIf TotalCredit > TotalDebit Then
                Label4.Visible = True
                Label3.Visible = False
                Label5.Visible = True
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, TotalCredit - TotalDebit)
            Else
                Label3.Visible = False
                Label4.Visible = False
                Label5.Visible = False
            End If
        End Using

        Exit Function
InitErrorHandler:
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If

    End Function

#End Region

    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a control removes it from Me.Controls, so
    ''' repeatedly disposing the first control empties the collection. InitializeComponent then
    ''' recreates the designer controls before settings are loaded and the full ledger view is
    ''' reloaded.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
        TrBalGrpType = "Ledgers"
        LoadGrpLedData(DateEdit1.DateTime)
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Loads through LoadSpeedGrpLedData and keeps the current TrBalGrpType.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, ToolStripMenuItem2.Click
        LoadSpeedGrpLedData(DateEdit1.DateTime)
    End Sub

    ''' <summary>
    ''' Each view handler sets the level that LoadGrpLedData reads before calling it with the date
    ''' currently selected.
    ''' </summary>
    Private Sub MainGroupOnlyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainGroupOnlyToolStripMenuItem.Click
        TrBalGrpType = "Group"
        LoadGrpLedData(DateEdit1.DateTime)
    End Sub

    Private Sub MainSubGroupOnlyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainSubGroupOnlyToolStripMenuItem.Click
        TrBalGrpType = "SubGroup"
        LoadGrpLedData(DateEdit1.DateTime)
    End Sub

    Private Sub AllDetailsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllDetailsToolStripMenuItem.Click
        TrBalGrpType = "Ledgers"
        LoadGrpLedData(DateEdit1.DateTime)
    End Sub

    ''' <summary>
    ''' Enter or Tab on a ledger row opens LedgerView for that ledger, from CSFromDate to the
    ''' selected date. On a group row it opens GroupView instead. Rows with no id above zero, such
    ''' as subgroup rows, open nothing.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            With DataGridView1
                If CBool(.Item("isledgerrow", .CurrentRow.Index).Value) = CBool("True") Then
                    ' The key is marked handled only for ledger rows; for group rows it is left to
                    ' the grid's normal handling.
                    e.Handled = True
                    If CInt(.Item("ledidcol", .CurrentRow.Index).Value) > 0 Then
                        Dim LedView As New LedgerView
                        LedView.LoadFromBLPL(CInt(.Item("ledidcol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                        LedView.Show()
                    End If
                ElseIf CBool(.Item("isledgerrow", .CurrentRow.Index).Value) = CBool("False") Then
                    e.Handled = False
                    If CInt(.Item("grpidcol", .CurrentRow.Index).Value) > 0 Then
                        Dim Grpview As New GroupView
                        Grpview.LoadFromBLPL(CInt(.Item("grpidcol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                        Grpview.Show()
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Closing disposes the form and then calls FlushMemory; the exit menu item does the same.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Replacing Tab with Keys.None stops the base class from moving focus, so Tab reaches the
        ' grid's KeyDown handler. Escape disposes the form before the base call.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Works like the reload handler, but first calls GetAllLedgerBalanceUpdated. It also sets the
    ''' window title and swaps the display order of columns 3 and 4 when UseCrDrInEntries is set.
    ''' The data is then loaded through LoadSpeedGrpLedData.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        GetAllLedgerBalanceUpdated()
        Text = FText("Trial Balance")
        With DataGridView1
            If UseCrDrInEntries Then
                .Columns(3).DisplayIndex = 4
                .Columns(4).DisplayIndex = 3
            End If
        End With
        LoadSettings()
        TrBalGrpType = "Ledgers"
        LoadSpeedGrpLedData(DateEdit1.DateTime)
        DateEdit1.Focus()
    End Sub

    Private Sub ShowOpeningsOnlyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowOpeningsOnlyToolStripMenuItem.Click
        TrBalGrpType = "Ledgers"
        ' Passing the day before CSFromDate means only transactions dated before the period start
        ' are totalled, which gives the opening balances.
        LoadGrpLedData(DateAdd(DateInterval.Day, -1, CSFromDate))
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, PrintToolStripMenuItem.Click

        ' Printing requires the "RPrint" right for this form's name; without it a message is shown
        ' and nothing is built.
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()

    End Sub

    ''' <summary>
    ''' Builds plain fixed-width text, one line per visible row that has a ledger id. Details take
    ''' 46 characters and each amount 17. Running credit and debit totals are passed to every header
    ''' and footer.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim TotalCredit As Decimal
        Dim TotalDebit As Decimal
        TotalDebit = 0
        TotalCredit = 0
        ' GroupControl2 is made visible before the text is built.
        GroupControl2.Visible = True
        Dim myText As String
        myText = ""

        Dim contentlength As Integer
        Dim curpage As Integer
        contentlength = 0
        curpage = 0
        With DataGridView1
            For i As Integer = 0 To .RowCount - 1
                If Val(.Item("ledidcol", i).Value) > 0 Then
                    If .Rows(i).Visible = True Then
                        ' A new page starts when contentlength is zero. The header counts as 10
                        ' lines, so at most 45 ledger lines fit before the limit of 55 is reached.
                        If contentlength = 0 Then
                            curpage = curpage + 1
                            myText = myText & DayBookHeader(curpage, TotalCredit, TotalDebit)
                            contentlength = contentlength + 10
                        End If

                        If Trim(.Item(0, i).Value) <> "" Then
                            myText = myText & FT(1, Trim(.Item(0, i).Value), 46)
                        Else
                            myText = myText & FT(46)
                        End If

                        ' The printed column order follows the on-screen swap made when
                        ' UseCrDrInEntries is set: column 3 is added to the credit total and
                        ' column 4 to the debit total in both branches.
                        If Not UseCrDrInEntries Then

                            If Trim(.Item(3, i).Value) <> "" Then
                                myText = myText & FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                                TotalCredit = TotalCredit + CDec(.Item(3, i).Value)
                            Else
                                myText = myText & FT(17)
                            End If

                            If Trim(.Item(4, i).Value) <> "" Then
                                myText = myText & FT(3, FormatNumber(.Item(4, i).Value, 2), 17)
                                TotalDebit = TotalDebit + CDec(.Item(4, i).Value)
                            Else
                                myText = myText & FT(17)
                            End If

                        Else

                            If Trim(.Item(4, i).Value) <> "" Then
                                myText = myText & FT(3, FormatNumber(.Item(4, i).Value, 2), 17)
                                TotalDebit = TotalDebit + CDec(.Item(4, i).Value)
                            Else
                                myText = myText & FT(17)
                            End If

                            If Trim(.Item(3, i).Value) <> "" Then
                                myText = myText & FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                                TotalCredit = TotalCredit + CDec(.Item(3, i).Value)
                            Else
                                myText = myText & FT(17)
                            End If
                        End If


                        myText = myText & vbCrLf

                        contentlength = contentlength + 1
                        ' A full page gets a footer that is not the final one, then a form feed
                        ' (character 12), and the line count resets so the next printed row starts
                        ' a new header.
                        If contentlength >= 55 Then

                            myText = myText & DayBookFooter(False, TotalCredit, TotalDebit)

                            contentlength = 0

                            myText = myText & Chr(12)
                        End If

                    End If
                End If
                ' The final footer is appended when the loop reaches the last grid row, whether or
                ' not that row was printed. An empty grid produces no header and no footer.
                If i = .RowCount - 1 Then
                    myText = myText & DayBookFooter(True, TotalCredit, TotalDebit)
                    Exit For
                End If
            Next
        End With

        TextBox1.Text = myText

        Try
            ' The text is written to TBText.txt at the root of drive C. Access-denied and other
            ' I/O errors are shown in a message box instead of being thrown.
            Using objWriter As New System.IO.StreamWriter("C:\" & "TBText.txt")
                objWriter.WriteLine(TextBox1.Text)
            End Using
        Catch ex As UnauthorizedAccessException
            MsgBox(ex.Message)
        Catch ex As IOException
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
