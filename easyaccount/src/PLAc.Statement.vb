' Builds a profit and loss statement in two grids shown side by side, DGVExpense and DGVIncome, by
' running nested SQL queries for each subgroup, group and ledger and writing one grid row per
' result. Each side has its own row counter, and the counters are levelled again and again by
' padding the shorter grid with blank rows, so that gross, total and net rows land on matching
' indexes. Every total is read back from the grids' own net amount columns, and the group id
' column decides which rows a sum takes. ToolStripButton3_Click later walks these same grids row
' by row, using the row type for emphasis and the group id for dashed rules.
Imports easyaccount.CompSetModule
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the expense grid (debit side) and the income grid (credit side) of the profit and loss
    ''' statement for the dates from DateEdit1 to DateEdit2. The statement has two sections. The
    ''' first covers stock, purchases, sales and direct items and ends in gross profit or loss. The
    ''' second carries that figure over, adds the indirect items and ends in net profit or loss.
    ''' Rows in the second section carry 1 in the group id column, the first section's total rows
    ''' carry 2, and the net totals add only rows marked 1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Hiding the text preview panel keeps a preview from an earlier run off screen while the
        ' grids are rebuilt. ToolStripButton3_Click shows the panel again when it builds a new
        ' preview.
        GroupControl2.Visible = False
        ' Disabling the button stops a second click from starting another fill during this one.
        ' My.Application.DoEvents, called throughout the fill, would otherwise let such a click
        ' through. The Finally block turns the button back on whether the fill succeeds or throws.
        ToolStripButton2.Enabled = False
        ' The Try has no Catch, so an exception from a query or a CDec conversion still reaches
        ' the caller once Finally has run. Rows already added before the failure stay in the
        ' grids.
        Try
        'EXPENSE**************************************************************************************
        Dim TotAmount, TotIAmount As Decimal
        ' Counts the rows written to DGVExpense so far. Every write is Rows.Add() followed by
        ' Item(col, EGrpRowIndex), so the index has to rise after every added row, blank ones
        ' included. Otherwise later values land on the wrong row or past the end.
        Dim EGrpRowIndex As Integer = 0
        ' Everything in this With writes to DGVExpense. The whole first expense section, from
        ' Opening Stock to Direct Expenses, is built here before any income row exists.
        With DGVExpense
            ' The connection string comes from appSettings under MyConnectionString. If the key is
            ' absent the value is Nothing, and cn.Open then throws before any row is written.
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            ' Using disposes cn at End Using even when a query throws. Disposing also closes the
            ' connection if no reader has closed it already.
            Using cn As New SqlClient.SqlConnection(constr)
                ' The nested readers below stay open while the next command runs on this same
                ' connection. SQL Server allows that only when the connection string enables
                ' multiple active result sets.
                cn.Open()
                ' Clearing first makes row 0 the first row this method adds, which the row index
                ' relies on.
                .Rows.Clear()
                ' GROUP BY with HAVING returns at most one row per subgroup name, however many
                ' GrpMast rows share it. The ORDER BY puts Opening Stock before Purchase Account.
                Dim cmd As New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Expense Account') GROUP BY SubGroup HAVING (SubGroup = 'Opening Stock') OR " & _
                                                    " (SubGroup = 'Purchase Account') ORDER BY SubGroup", cn)
                ' Every command in this method binds MyCompanyID under the same @CompID name, so
                ' GrpMast and LedgerMast rows from other companies never reach the grids.
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                ' With CloseConnection, closing any reader opened that way also closes cn, which every
                ' later command in this block still uses.
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' When neither Opening Stock nor Purchase Account exists for the company, this
                ' block is skipped and Direct Expenses becomes the first expense block, starting
                ' at row 0.
                If dr.HasRows Then

                    ' The HAVING list names two subgroups, so this loop runs at most twice,
                    ' Opening Stock first and then Purchase Account.
                    While dr.Read
                        ' Rows are added empty and then filled by index at EGrpRowIndex. Each
                        ' single Rows.Add in this method is matched by one increment, and each
                        ' padding Add by a matching jump in the counter, which keeps the index on
                        ' the row just added.
                        .Rows.Add()
                        .Item("exaccountcol", EGrpRowIndex).Value = dr("subgroup")
                        ' Only the net amount column feeds the totals further down. Ledger and
                        ' group figures go in the amount column so they are not counted a second
                        ' time next to their subgroup total.
                        .Item("exnetamountcol", EGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Expense Account", dr("subgroup"), True), CSGenDecNos)
                        ' ToolStripButton3_Click tests for the text "SubGroup" in this column to
                        ' print a name emphasised. Ledger and Group rows print in plain type.
                        .Item("exgrptypecol", EGrpRowIndex).Value = "SubGroup"

                        ' The counter moves on before the ledger query, so the first ledger lands
                        ' on the row just under its subgroup heading.
                        EGrpRowIndex += 1
                        ' Ledgers that sit directly under the subgroup, with no group between.
                        ' Debit minus credit gives an expense its usual positive balance, so
                        ' debits of 500 and credits of 120 show as 380. The inner join with
                        ' TransData leaves out any ledger with no entries in the date range.
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                                             "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMAst.LEdgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        ' @SubGroup is taken from dr's current row. Each inner command is
                        ' therefore built and run once per subgroup, while dr still points at that
                        ' subgroup.
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        ' The dates go as date values, so the server's date format setting does
                        ' not apply. Both ends of the range are included, and .Date drops the
                        ' time of day from the editors.
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        ' A ledger appears here only if it has at least one entry inside the date
                        ' range. Its amount can still be zero or negative: debits of 100 and
                        ' credits of 150 show as -50.
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                ' "To" marks debit-side entries and "By" marks credit-side
                                ' entries, as on a profit and loss account.
                                .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr1("ledgername")
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                ' Format turns the sum into text. examountcol is only for display,
                                ' and no sum in this method reads it.
                                .Item("examountcol", EGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                ' Ledger rows put a LedgerID in this column and group rows put a
                                ' GroupID, so only the row type column tells the two kinds of id
                                ' apart.
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("Ledgerid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                EGrpRowIndex += 1
                                ' Lets the form repaint while a long list fills. It also lets
                                ' other events run in the middle of the fill.
                                My.Application.DoEvents()
                            End While

                        End If
                        ' Named groups under the subgroup. The join with LedgerMast lists only
                        ' groups that hold at least one ledger, whether or not that ledger has
                        ' entries in the date range.
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMast.GroupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup" & _
                                                        " GROUP BY GrpMast.GroupName, GrpMast.GroupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read

                                .Rows.Add()
                                ' The leading space sets group names apart from the subgroup
                                ' heading above them.
                                .Item("exaccountcol", EGrpRowIndex).Value = " " & dr1("GroupName")
                                ' Blue marks ledger rows and BlueViolet marks group rows on
                                ' screen. Cell colours are never read back, and the print handler
                                ' ignores them.
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                ' GetGroupAmount takes the subgroup from the outer reader dr and
                                ' the group name from dr1. Its last argument, like
                                ' GetSubGroupAmount's, is True on every expense call in this
                                ' method and False on every income call.
                                .Item("examountcol", EGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Expense Account", dr("subgroup"), dr1("groupname"), True), CSGenDecNos)
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("groupid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Group"
                                My.Application.DoEvents()
                                ' The counter rises before the group's own ledgers are read, so
                                ' they sit beneath the group row, one level deeper than the direct
                                ' ledgers.
                                EGrpRowIndex += 1


                                ' Ledgers inside this group, using the same sign and date rules as
                                ' the direct ledgers above.
                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LedgerMAst.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                     "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                ' @GroupName and @SubGroup together pick the group, so groups that
                                ' share a name under different subgroups are kept apart.
                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    ' Only ledgers with entries in the period are listed under the
                                    ' group. A group whose ledgers had none keeps its own row with
                                    ' nothing beneath it.
                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr2("LedgerName")
                                        .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("examountcol", EGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("exledgeridcol", EGrpRowIndex).Value = dr2("LedgerID")
                                        .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()
                                        EGrpRowIndex += 1

                                    End While

                                End If
                                ' Closing dr2 before the next dr1.Read leaves at most one ledger
                                ' reader per group open at a time. dr2 was opened without
                                ' CloseConnection, so this Close leaves cn open for the following
                                ' queries.
                                dr2.Close()
                            End While
                        End If
                        ' A blank separator row after each subgroup. It has no net amount, so it
                        ' adds 0 to the totals, but the index still has to move past it.
                        .Rows.Add()
                        EGrpRowIndex += 1
                    End While
                End If
                ' Direct Expenses follow Opening Stock and Purchase Account in the first section.
                cmd = New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Expense Account') GROUP BY SubGroup HAVING (SubGroup = 'Direct Expenses') ORDER BY subgroup", cn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' When the company has no Direct Expenses subgroup, the first expense section ends
                ' with the separator row after Purchase Account.
                If dr.HasRows Then

                    ' The steps below repeat the subgroup, direct ledger, group and group ledger
                    ' sequence above, with the same columns and the same debit-minus-credit sign.
                    While dr.Read
                        .Rows.Add()
                        .Item("exaccountcol", EGrpRowIndex).Value = dr("subgroup")
                        ' This net amount is added to Opening Stock and Purchase Account in the
                        ' gross expense sum, which is taken once both sides are built.
                        .Item("exnetamountcol", EGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Expense Account", dr("subgroup"), True), CSGenDecNos)
                        .Item("exgrptypecol", EGrpRowIndex).Value = "SubGroup"
                        My.Application.DoEvents()

                        EGrpRowIndex += 1
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                                             "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMAst.LEdgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr1("ledgername")
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                .Item("examountcol", EGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("Ledgerid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                My.Application.DoEvents()
                                EGrpRowIndex += 1

                            End While

                        End If
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMast.GroupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup" & _
                                                        " GROUP BY GrpMast.GroupName, GrpMast.GroupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read

                                .Rows.Add()
                                .Item("exaccountcol", EGrpRowIndex).Value = " " & dr1("GroupName")
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                .Item("examountcol", EGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Expense Account", dr("subgroup"), dr1("groupname"), True), CSGenDecNos)
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("groupid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Group"
                                My.Application.DoEvents()
                                EGrpRowIndex += 1
                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LedgerMAst.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                     "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr2("LedgerName")
                                        .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("examountcol", EGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("exledgeridcol", EGrpRowIndex).Value = dr2("LedgerID")
                                        .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()
                                        EGrpRowIndex += 1

                                    End While

                                End If
                                dr2.Close()
                            End While
                        End If
                        ' The separator row closes the Direct Expenses block, as it does after
                        ' each subgroup above.
                        .Rows.Add()
                        My.Application.DoEvents()
                        EGrpRowIndex += 1

                    End While
                End If
            End Using

        End With
        '************************ INCOME SIDE ********************************************************
        Dim IGrpRowIndex As Integer = 0
        ' The income side mirrors the expense side, with its own row counter and connection.
        With DGVIncome
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlClient.SqlConnection(constr)
                cn.Open()
                ' Clearing leaves DGVIncome empty, so the IGrpRowIndex value of 0 points at the
                ' first row this side adds.
                .Rows.Clear()
                ' Sales Account opens the income side, starting at row 0 to line up with Opening
                ' Stock on the expense side.
                Dim cmd As New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Income Account') GROUP BY SubGroup HAVING (SubGroup = 'Sales Account') ORDER BY subgroup", cn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' This first income query takes Sales Account alone. Closing Stock and Direct
                ' Incomes come from a second query, so Sales Account always leads the income side,
                ' even though alphabetical order would put Closing Stock first.
                If dr.HasRows Then

                    ' HAVING names a single subgroup, so this loop runs at most once.
                    While dr.Read
                        .Rows.Add()
                        .Item("inaccountcol", IGrpRowIndex).Value = dr("subgroup")
                        ' The last argument is False here and in every other income call, against
                        ' True on the expense side. The helpers are otherwise called the same way,
                        ' with the primary group name used in the queries.
                        .Item("innetamountcol", IGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Income Account", dr("subgroup"), False), CSGenDecNos)
                        .Item("ingrptypecol", IGrpRowIndex).Value = "SubGroup"
                        My.Application.DoEvents()

                        IGrpRowIndex += 1
                        ' Credit minus debit gives income its usual positive balance, so credits
                        ' of 900 and debits of 50 show as 850.
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LedgerMAst.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup" & _
                                                             ") AND (TransData.Date >= @FromDate) AND (TransData.Date <= @ToDate" & _
                                                             ") GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                ' "By" is part of the cell text, so it counts toward the
                                ' 23-character cut that ToolStripButton3_Click applies to names.
                                .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr1("ledgername")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                .Item("inamountcol", IGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                ' The ledger id column is spelled with different capitals in
                                ' different writes. DataGridView column lookups by name ignore
                                ' case, so every spelling reaches the same column.
                                .Item("inLedgerIDCol", IGrpRowIndex).Value = dr1("ledgerid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                My.Application.DoEvents()


                                IGrpRowIndex += 1

                            End While
                        End If
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMAst.GroupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup" & _
                                                        " GROUP BY GrpMast.GroupName, GrpMast.GroupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read
                                .Rows.Add()
                                ' The print handler trims each name before printing, so this
                                ' leading space only indents groups on screen and does not reach
                                ' the printed text.
                                .Item("inaccountcol", IGrpRowIndex).Value = " " & dr1("GroupName")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                ' A group's figure comes from GetGroupAmount and not from adding
                                ' the ledger rows listed under it.
                                .Item("inamountcol", IGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Income Account", dr("subgroup"), dr1("groupname"), False), CSGenDecNos)
                                .Item("inledgeridcol", IGrpRowIndex).Value = dr1("groupid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Group"
                                My.Application.DoEvents()
                                IGrpRowIndex += 1


                                ' In this query TransData rows are also limited to @CompID, so
                                ' only entries recorded under the current company add to each
                                ' ledger's sum.
                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and TransData.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                    "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr2("LedgerName")
                                        .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("inamountcol", IGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("inledgeridcol", IGrpRowIndex).Value = dr2("ledgerid")
                                        .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()

                                        IGrpRowIndex += 1

                                    End While

                                End If
                                dr2.Close()
                            End While
                        End If
                        ' This blank row closes the Sales Account block. Like the expense
                        ' separators, it holds no amount and still moves IGrpRowIndex on by one.
                        .Rows.Add()
                        IGrpRowIndex += 1
                    End While
                End If
                ' Closing Stock sorts before Direct Incomes.
                cmd = New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Income Account') GROUP BY SubGroup HAVING (SubGroup = 'Closing Stock') OR " & _
                                               " (SubGroup = 'Direct Incomes') " & _
                                                " ORDER BY subgroup", cn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' If the company has only one of the two subgroups, only that block is written and
                ' the income side ends up shorter.
                If dr.HasRows Then

                    ' When both subgroups exist, Closing Stock's whole block, separator included,
                    ' is written before Direct Incomes starts.
                    While dr.Read
                        .Rows.Add()
                        .Item("inaccountcol", IGrpRowIndex).Value = dr("subgroup")
                        ' Closing Stock's net amount is part of the income sum for the gross
                        ' figure, so a larger closing stock lowers a gross loss or raises a gross
                        ' profit.
                        .Item("innetamountcol", IGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Income Account", dr("subgroup"), False), CSGenDecNos)
                        .Item("ingrptypecol", IGrpRowIndex).Value = "SubGroup"
                        My.Application.DoEvents()
                        IGrpRowIndex += 1
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LedgerMAst.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup" & _
                                                             ") AND (TransData.Date >= @FromDate) AND (TransData.Date <= @ToDate" & _
                                                             ") GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr1("ledgername")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                .Item("inamountcol", IGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                .Item("inLedgerIDCol", IGrpRowIndex).Value = dr1("ledgerid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                My.Application.DoEvents()

                                IGrpRowIndex += 1

                            End While

                        End If
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMAst.GroupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup" & _
                                                        " GROUP BY GrpMast.GroupName, GrpMast.GroupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read
                                .Rows.Add()
                                .Item("inaccountcol", IGrpRowIndex).Value = " " & dr1("GroupName")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                .Item("inamountcol", IGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Income Account", dr("subgroup"), dr1("groupname"), False), CSGenDecNos)
                                .Item("inledgeridcol", IGrpRowIndex).Value = dr1("groupid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Group"
                                My.Application.DoEvents()
                                IGrpRowIndex += 1


                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and TransData.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                    "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr2("LedgerName")
                                        .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("inamountcol", IGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("inledgeridcol", IGrpRowIndex).Value = dr2("ledgerid")
                                        .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()

                                        IGrpRowIndex += 1

                                    End While

                                End If
                                dr2.Close()
                            End While
                        End If
                        .Rows.Add()
                        My.Application.DoEvents()
                        IGrpRowIndex += 1
                    End While
                End If
            End Using

        End With
        '************************** after for Income Side *********************************************
        Dim TotIncome As Decimal
        ' Pads the shorter grid with blank rows so both grids have the same row count. This keeps
        ' the sides level, and the gross row added next goes to the same index on either side. For
        ' example, 14 expense rows and 9 income rows give 5 blank income rows, and both indexes
        ' become 14.
        If EGrpRowIndex > IGrpRowIndex Then
            With DGVIncome
                ' Rows.Add with a count adds that many blank rows in one call. They have no net
                ' amount and no group id, so they add 0 to every later sum.
                .Rows.Add(EGrpRowIndex - IGrpRowIndex)
            End With
            ' The counter is set, not incremented, so after this both counters equal the same row
            ' count.
            IGrpRowIndex = EGrpRowIndex
        ElseIf IGrpRowIndex > EGrpRowIndex Then
            With DGVExpense
                .Rows.Add(IGrpRowIndex - EGrpRowIndex)
            End With
            ' Either branch leaves the two counters equal. When the counts already match, neither
            ' branch runs and no rows are added.
            EGrpRowIndex = IGrpRowIndex
        End If
        ' i is shared by every summing loop that follows, and each loop starts it again at 0.
        Dim i As Integer
        'Expense Side Total
        TotAmount = 0
        TotIncome = 0
        With DGVExpense
            ' At this point the grid holds only the first section, so this sum is the gross
            ' expense total. Blank cells convert to 0. Every filled cell holds text made by
            ' Format, which CDec has to read back under the current culture.
            For i = 0 To .RowCount - 1

                TotAmount += CDec(.Item("exnetamountcol", i).Value)
            Next
        End With
        'income side total
        With DGVIncome
            For i = 0 To .RowCount - 1

                ' The income rows summed here are the subgroup totals of Sales Account, Closing
                ' Stock and Direct Incomes. Ledger and group figures are in inamountcol, so they
                ' are not added a second time.
                TotIncome += CDec(.Item("innetamountcol", i).Value)
            Next

        End With
        ' The gross difference goes to the smaller side so both columns add up to the same figure.
        ' Expenses of 1000 and income of 800 put "By Gross Loss" of 200 on the income side, and
        ' both totals then read 1000. When the two are equal, no gross row is written.
        If TotAmount > TotIncome Then
            With DGVIncome
                .Rows.Add()
                .Item("inaccountcol", IGrpRowIndex).Value = "By Gross Loss "
                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                .Item("innetamountcol", IGrpRowIndex).Value = Format(TotAmount - TotIncome, CSGenDecNos)
                ' The CadetBlue background marks the balancing figure on screen only. The print
                ' handler reads cell values, not styles.
                .Item("innetamountcol", IGrpRowIndex).Style.BackColor = Color.CadetBlue
                IGrpRowIndex += 1
            End With
        ElseIf TotIncome > TotAmount Then
            ' This branch runs only when income exceeds expenses. The row goes to EGrpRowIndex,
            ' which the levelling above made equal to the income row count.
            With DGVExpense
                .Rows.Add()
                .Item("exaccountcol", EGrpRowIndex).Value = "To Gross Profit "
                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                .Item("exnetamountcol", EGrpRowIndex).Value = Format(TotIncome - TotAmount, CSGenDecNos)
                .Item("exnetamountcol", EGrpRowIndex).Style.BackColor = Color.CadetBlue
                EGrpRowIndex += 1
            End With
        End If
        ' Levels the grids again so the two total rows below share a row index.
        If EGrpRowIndex > IGrpRowIndex Then
            With DGVIncome
                .Rows.Add(EGrpRowIndex - IGrpRowIndex)
            End With
            IGrpRowIndex = EGrpRowIndex
        ElseIf IGrpRowIndex > EGrpRowIndex Then
            With DGVExpense
                .Rows.Add(IGrpRowIndex - EGrpRowIndex)
            End With
            EGrpRowIndex = IGrpRowIndex
        End If
        '***************** Expense Side  goes below continue *******************************************
        Dim TotNetPAmount As Decimal
        TotNetPAmount = 0
        With DGVExpense
            ' This sum includes the gross row just added, so the two totals come out equal
            ' whenever a gross row was written.
            For i = 0 To .RowCount - 1

                TotNetPAmount += CDec(.Item("exnetamountcol", i).Value)
            Next
            ' The row is added after the sum has been taken, so the total is not part of its own
            ' figure.
            .Rows.Add()
            ' The grids were levelled just above, so this row shares its index with the income
            ' total row, and the two yellow totals print on one line.
            .Item("exnetamountcol", EGrpRowIndex).Value = Format(TotNetPAmount, CSGenDecNos)
            .Item("exnetamountcol", EGrpRowIndex).Style.BackColor = Color.Yellow
            ' The 2 keeps this total row out of the net sums, which take only rows marked 1.
            .Item("exgroupidcol", EGrpRowIndex).Value = 2
            EGrpRowIndex += 1
        End With
        TotNetPAmount = 0
        With DGVIncome
            For i = 0 To .RowCount - 1

                ' When a By Gross Loss row was written, this income sum includes it and comes out
                ' equal to the expense total.
                TotNetPAmount += CDec(.Item("innetamountcol", i).Value)
            Next
            .Rows.Add()
            .Item("innetamountcol", IGrpRowIndex).Value = Format(TotNetPAmount, CSGenDecNos)
            .Item("innetamountcol", IGrpRowIndex).Style.BackColor = Color.Yellow
            ' ToolStripButton3_Click prints a dashed rule after a row marked 2 and after the row
            ' just before one. This marker therefore shapes the printed layout as well as keeping
            ' the row out of the net sums.
            .Item("ingroupidcol", IGrpRowIndex).Value = 2
            IGrpRowIndex += 1
        End With
        ' Carries the gross figure into the second section, on the side opposite the one where it
        ' balanced the first section. Gross profit becomes the credit "By Gross Profit" and gross
        ' loss becomes the debit "To Gross Loss". Marked 1 so it counts toward net profit or loss.
        If TotAmount < TotIncome Then
            ' This test and the gross step above compare the same two totals. A gross loss
            ' therefore shows first as "By Gross Loss" on the income side and then as "To Gross
            ' Loss" on the expense side, a gross profit the other way round, and a tie writes
            ' neither.
            With DGVIncome
                .Rows.Add()
                .Item("inaccountcol", IGrpRowIndex).Value = "By Gross Profit "
                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                ' The amount matches the "To Gross Profit" figure written on the expense side in
                ' the first section. Here it is a credit that opens the second section.
                .Item("innetamountcol", IGrpRowIndex).Value = Format(TotIncome - TotAmount, CSGenDecNos)
                .Item("ingroupidcol", IGrpRowIndex).Value = 1
                IGrpRowIndex += 1
            End With
        ElseIf TotIncome < TotAmount Then
            With DGVExpense
                .Rows.Add()
                .Item("exaccountcol", EGrpRowIndex).Value = "To Gross Loss "
                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                .Item("exnetamountcol", EGrpRowIndex).Value = Format(TotAmount - TotIncome, CSGenDecNos)
                .Item("exgroupidcol", EGrpRowIndex).Value = 1
                EGrpRowIndex += 1

            End With
        End If
        'add 1 in group id column for next subgroup todisplay in income statement
        If EGrpRowIndex > IGrpRowIndex Then
            With DGVIncome
                ' These padding rows are marked 1 but hold no amount, so they add 0 to the net
                ' sums. Each row is added one at a time because its group id has to be set.
                For ii As Integer = IGrpRowIndex To EGrpRowIndex - 1
                    .Rows.Add()
                    .Item("ingroupidcol", ii).Value = 1
                Next
            End With
            IGrpRowIndex = EGrpRowIndex
        ElseIf IGrpRowIndex > EGrpRowIndex Then
            With DGVExpense
                For ii As Integer = EGrpRowIndex To IGrpRowIndex - 1
                    .Rows.Add()
                    .Item("exgroupidcol", ii).Value = 1
                Next
            End With
            EGrpRowIndex = IGrpRowIndex
        End If
        'GROSSPROFIT IN INCOME STATEMENT NOT NETPROFIT,OPENING STOCK,PURCHASE ACCOUNT FROM FIG 1 SIDE AT STARTING AND DIRECT EXPENSES ETC. FROM FIG2 SIDE AT STARTING.

        With DGVExpense
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlClient.SqlConnection(constr)
                ' A third connection is opened for the second expense section. The first two were
                ' already disposed when their Using blocks ended.
                cn.Open()
                ' Indirect Expenses open the second section. Every row written here is marked 1 so
                ' the net sums pick it up.
                Dim cmd As New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Expense Account') GROUP BY SubGroup HAVING (SubGroup = 'Indirect Expenses') " & _
                                                   "ORDER BY subgroup", cn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' Without an Indirect Expenses subgroup nothing is added here. The expense net sum
                ' then holds only a carried gross loss, if there is one.
                If dr.HasRows Then

                    ' As in the first section, HAVING names one subgroup, so this loop runs at
                    ' most once.
                    While dr.Read
                        .Rows.Add()
                        .Item("exaccountcol", EGrpRowIndex).Value = dr("subgroup")
                        ' The subgroup total is the only figure from this block that reaches the
                        ' net sum. Its ledger and group rows are marked 1 as well, but their
                        ' amounts are in examountcol, so they add 0.
                        .Item("exnetamountcol", EGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Expense Account", dr("subgroup"), True), CSGenDecNos)
                        .Item("exgroupidcol", EGrpRowIndex).Value = 1
                        .Item("exgrptypecol", EGrpRowIndex).Value = "SubGroup"
                        My.Application.DoEvents()
                        EGrpRowIndex += 1
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                                             "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr1("ledgername")
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                .Item("examountcol", EGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                .Item("exgroupidcol", EGrpRowIndex).Value = 1
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("ledgerid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                My.Application.DoEvents()
                                EGrpRowIndex += 1

                            End While

                        End If
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMast.GroupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup GROUP BY GrpMast.GroupName, GrpMast.GroupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read

                                .Rows.Add()
                                .Item("exaccountcol", EGrpRowIndex).Value = " " & dr1("GroupName")
                                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                .Item("examountcol", EGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Expense Account", dr("subgroup"), dr1("groupname"), True), CSGenDecNos)
                                .Item("exgroupidcol", EGrpRowIndex).Value = 1
                                .Item("exledgeridcol", EGrpRowIndex).Value = dr1("groupid")
                                .Item("exgrptypecol", EGrpRowIndex).Value = "Group"
                                My.Application.DoEvents()
                                EGrpRowIndex += 1
                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Debit - TransData.Credit) AS DAmt, LEdgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                     "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMAst.LEdgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("exaccountcol", EGrpRowIndex).Value = "To " & dr2("LedgerName")
                                        .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("examountcol", EGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("exgroupidcol", EGrpRowIndex).Value = 1
                                        .Item("exledgeridcol", EGrpRowIndex).Value = dr2("ledgerid")
                                        .Item("exgrptypecol", EGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()
                                        EGrpRowIndex += 1

                                    End While

                                End If
                                dr2.Close()
                            End While
                        End If

                        ' The separator row has no group id, so the net sums skip it.
                        .Rows.Add()
                        My.Application.DoEvents()
                        EGrpRowIndex += 1
                    End While

                End If


            End Using

        End With
        '********************** income side is below. expense above. *********************
        With DGVIncome
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlClient.SqlConnection(constr)
                cn.Open()
                ' Indirect Incomes, the second section on the income side, also marked 1 row by
                ' row.
                Dim cmd As New SqlClient.SqlCommand("SELECT SubGroup FROM GrpMast WHERE GrpMast.CompID=@CompID and (SubPrimary = 'Profit & Loss Income Account') GROUP BY SubGroup HAVING (SubGroup = 'Indirect Incomes') ORDER BY subgroup", cn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' Without an Indirect Incomes subgroup, the income net sum holds only a carried
                ' gross profit, if there is one.
                If dr.HasRows Then

                    While dr.Read
                        .Rows.Add()
                        .Item("inaccountcol", IGrpRowIndex).Value = dr("subgroup")
                        ' As on the expense side, only this subgroup total feeds the net sum. It
                        ' comes from GetSubGroupAmount, not from adding the ledger rows shown
                        ' beneath it.
                        .Item("innetamountcol", IGrpRowIndex).Value = Format(GetSubGroupAmount("Profit & Loss Income Account", dr("subgroup"), False), CSGenDecNos)
                        .Item("ingroupidcol", IGrpRowIndex).Value = 1
                        .Item("ingrptypecol", IGrpRowIndex).Value = "SubGroup"
                        My.Application.DoEvents()
                        IGrpRowIndex += 1
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LEdgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and TransData.CompID=@CompID and GrpMast.GroupName IS NULL AND (GrpMast.SubGroup = @SubGroup" & _
                                                             ") AND (TransData.Date >= @FromDate) AND (TransData.Date <= @ToDate" & _
                                                             ") GROUP BY LedgerMast.LedgerName, LEdgerMAst.LEdgerID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        cmd1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        cmd1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then

                            While dr1.Read
                                .Rows.Add()
                                .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr1("ledgername")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                .Item("inamountcol", IGrpRowIndex).Value = Format(dr1("damt"), CSGenDecNos)
                                .Item("ingroupidcol", IGrpRowIndex).Value = 1
                                .Item("inledgeridcol", IGrpRowIndex).Value = dr1("ledgerid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                My.Application.DoEvents()


                                IGrpRowIndex += 1

                            End While

                        End If
                        cmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupName, GrpMast.GRoupID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and GrpMast.GroupName IS NOT NULL and GrpMast.SubGroup=@SubGroup" & _
                                                        " GROUP BY GrpMast.GroupName, GrpMast.GRoupID", cn)
                        cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                        dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            While dr1.Read
                                .Rows.Add()
                                .Item("inaccountcol", IGrpRowIndex).Value = " " & dr1("GroupName")
                                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.BlueViolet
                                .Item("inamountcol", IGrpRowIndex).Value = Format(GetGroupAmount("Profit & Loss Income Account", dr("subgroup"), dr1("groupname"), False), CSGenDecNos)
                                .Item("ingroupidcol", IGrpRowIndex).Value = 1
                                .Item("inledgeridcol", IGrpRowIndex).Value = dr1("groupid")
                                .Item("ingrptypecol", IGrpRowIndex).Value = "Group"

                                My.Application.DoEvents()
                                IGrpRowIndex += 1
                                Dim cmd2 As New SqlClient.SqlCommand("SELECT LedgerMast.LedgerName, SUM(TransData.Credit - TransData.Debit) AS DAmt, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE GrpMast.CompID=@CompID and LedgerMast.CompID=@CompID and TransData.CompID=@CompID and GrpMast.GroupName=@GroupName AND (GrpMast.SubGroup = @SubGroup) AND (TransData.Date >= " & _
                                     "@FromDate) AND (TransData.Date <= @ToDate) GROUP BY LedgerMast.LedgerName, LedgerMAst.LedgerID", cn)
                                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmd2.Parameters.AddWithValue("@GroupName", dr1("Groupname"))
                                cmd2.Parameters.AddWithValue("@SubGroup", dr("subgroup"))
                                cmd2.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                                cmd2.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

                                Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()
                                If dr2.HasRows Then

                                    While dr2.Read
                                        .Rows.Add()
                                        .Item("inaccountcol", IGrpRowIndex).Value = "By " & dr2("LedgerName")
                                        .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                                        .Item("inamountcol", IGrpRowIndex).Value = Format(dr2("damt"), CSGenDecNos)
                                        .Item("ingroupidcol", IGrpRowIndex).Value = 1
                                        .Item("inLedgerIDCol", IGrpRowIndex).Value = dr2("ledgerid")
                                        .Item("ingrptypecol", IGrpRowIndex).Value = "Ledger"
                                        My.Application.DoEvents()


                                        IGrpRowIndex += 1

                                    End While

                                End If
                                dr2.Close()
                            End While
                        End If
                        .Rows.Add()
                        IGrpRowIndex += 1

                    End While

                End If

            End Using

        End With

        ' Levels the grids so the net figure goes to the same index on either side.
        If EGrpRowIndex > IGrpRowIndex Then
            With DGVIncome
                .Rows.Add(EGrpRowIndex - IGrpRowIndex)
            End With
            IGrpRowIndex = EGrpRowIndex
        ElseIf IGrpRowIndex > EGrpRowIndex Then
            With DGVExpense
                .Rows.Add(IGrpRowIndex - EGrpRowIndex)
            End With
            EGrpRowIndex = IGrpRowIndex
        End If
        ' Both totals are reset and now hold the second-section sums in place of the gross
        ' figures. TotIncome still holds the gross income total, but nothing after this point
        ' reads it.
        TotAmount = 0
        TotIAmount = 0
        With DGVExpense
            For i = 0 To .RowCount - 1
                ' The cells hold the Integer 1 and are compared with the text "1". VB's loose
                ' object comparison, which needs Option Strict Off, treats these as equal. Rows
                ' with no group id, or with 2, never match, so only the second section and the
                ' carried gross figure count.
                If .Item("exgroupidcol", i).Value = "1" Then


                    TotAmount += CDec(.Item("exnetamountcol", i).Value)

                End If
            Next
        End With
        With DGVIncome
            For i = 0 To .RowCount - 1
                If .Item("ingroupidcol", i).Value = "1" Then
                    ' For example, a "By Gross Profit" row of 300 and an Indirect Incomes total of
                    ' 100, both marked 1, sum to 400 here. Blank padding rows marked 1 add 0.
                    TotIAmount += CDec(.Item("innetamountcol", i).Value)

                End If
            Next
        End With
        ' Same balancing rule as the gross step. A carried gross profit of 300 plus indirect
        ' incomes of 100, against indirect expenses of 250, puts "To Net Profit" of 150 on the
        ' expense side. IsProfit and PLAmount record the result. When both totals are equal,
        ' neither branch runs and they stay at no profit and an amount of 0.
        IsProfit = False
        PLAmount = 0
        If TotAmount > TotIAmount Then
            ' This branch writes a loss on the income side, so IsProfit stays False and PLAmount
            ' takes the positive difference.
            With DGVIncome
                .Rows.Add()
                ' The leading spaces indent the net label in the grid. The print handler trims
                ' them before padding the name.
                .Item("inaccountcol", IGrpRowIndex).Value = "      By Net Loss "
                .Item("inaccountcol", IGrpRowIndex).Style.ForeColor = Color.Blue
                .Item("innetamountcol", IGrpRowIndex).Value = Format(TotAmount - TotIAmount, CSGenDecNos)
                .Item("innetamountcol", IGrpRowIndex).Style.BackColor = Color.CadetBlue
                ' Marking the net row 1 puts it in the closing sum below, which is what makes the
                ' closing totals of the two sides come out equal.
                .Item("ingroupidcol", IGrpRowIndex).Value = 1
                IsProfit = False
                PLAmount = TotAmount - TotIAmount
                IGrpRowIndex += 1
            End With
        ElseIf TotIAmount > TotAmount Then
            With DGVExpense
                .Rows.Add()
                .Item("exaccountcol", EGrpRowIndex).Value = "      To Net Profit "
                .Item("exaccountcol", EGrpRowIndex).Style.ForeColor = Color.Blue
                .Item("exnetamountcol", EGrpRowIndex).Value = Format(TotIAmount - TotAmount, CSGenDecNos)
                .Item("exnetamountcol", EGrpRowIndex).Style.BackColor = Color.CadetBlue
                .Item("exgroupidcol", EGrpRowIndex).Value = 1
                IsProfit = True
                PLAmount = TotIAmount - TotAmount
                EGrpRowIndex += 1

            End With
        End If
        ' Levels the grids again so the closing totals share a row.
        If EGrpRowIndex > IGrpRowIndex Then
            With DGVIncome
                .Rows.Add(EGrpRowIndex - IGrpRowIndex)
            End With
            IGrpRowIndex = EGrpRowIndex
        ElseIf IGrpRowIndex > EGrpRowIndex Then
            With DGVExpense
                .Rows.Add(IGrpRowIndex - EGrpRowIndex)
            End With
            EGrpRowIndex = IGrpRowIndex
        End If
        TotNetPAmount = 0
        ' Summing only rows marked 1 leaves out the first section and its yellow total row, which
        ' is marked 2. The closing figure covers the second section alone.
        With DGVExpense
            For i = 0 To .RowCount - 1
                If .Item("exgroupidcol", i).Value = "1" Then
                    TotNetPAmount += CDec(.Item("exnetamountcol", i).Value)

                End If
            Next
            ' The closing total row gets no group id, so nothing ever sums it again.
            .Rows.Add()
            ' With the net row counted, the two closing totals match. In the example above,
            ' indirect expenses of 250 plus a net profit of 150 give 400, equal to the income
            ' side's 400.
            .Item("exnetamountcol", EGrpRowIndex).Value = Format(TotNetPAmount, CSGenDecNos)
            .Item("exnetamountcol", EGrpRowIndex).Style.BackColor = Color.Yellow
            EGrpRowIndex += 1
        End With
        TotNetPAmount = 0
        With DGVIncome

            For i = 0 To .RowCount - 1
                ' With a net loss the roles swap: the income side adds its indirect incomes and
                ' the "By Net Loss" row, and together they equal the expense side's marked sum.
                If .Item("ingroupidcol", i).Value = "1" Then
                    TotNetPAmount += CDec(.Item("innetamountcol", i).Value)

                End If
            Next
            .Rows.Add()
            .Item("innetamountcol", IGrpRowIndex).Value = Format(TotNetPAmount, CSGenDecNos)
            .Item("innetamountcol", IGrpRowIndex).Style.BackColor = Color.Yellow
            IGrpRowIndex += 1
        End With
        ' Set only after both grids are complete. An exception from any query above leaves it
        ' unchanged.
        Flag = True

        Finally
            ' Turning the button back on in Finally means a failed query cannot leave the
            ' statement button disabled.
            ToolStripButton2.Enabled = True
        End Try
    End Sub

End Class
