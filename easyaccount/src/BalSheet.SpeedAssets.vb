' Builds the assets side of a balance sheet in the DGVAssets grid, as at a given date, from the
' GrpMast, LedgerMast, LedgerMastYear and TransData tables. A single function walks the asset
' groups in SortNo order. For each group it sums opening balances by side, adds a transaction
' total up to ToDate, and writes the net amount and its Dr or Cr side on a group row. Depending on
' the form's TrBalGrpType, subgroup rows and ledger rows follow each group row and are worked out
' the same way; AddToRow places every row, and ledger rows take their method and labels from
' SubGroupisDr, which the enclosing group sets first. A final pass hides rows without a positive
' amount and counts the rest in DGVARows. Option Strict Off lets the Object values from the
' readers be compared with strings and numbers, and assigned to Decimal variables, by late
' binding.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills DGVAssets with asset groups, their subgroups and ledgers for CompSetModule.CurAcYear
    ''' and GeneralSetting.MyCompanyID. Each balance is the opening balance plus transactions dated
    ''' up to and including ToDate, with its side in a separate column. All queries run on the one
    ''' connection opened here.
    ''' </summary>
    Private Function LoadSpeedAssetsData(ByVal ToDate As Date)
        '**CREATED ON 01/06/09 FOR Omition of link in global connection.
        Dim connectionString As String
        ' AddToRow is the index of the row being filled. It rises before each subgroup or ledger
        ' row is added and once more after each group. At the top of the group loop it equals the
        ' row count, so Rows.Add() creates row AddToRow.
        Dim AddToRow As Integer = 0
        ' SubGroupisDr is the one flag that passes from a group row to the rows below it. The
        ' ledger rows of that group read it to choose between the contra-line total and the direct
        ' credit-minus-debit sum, and to decide which side each label names. Its starting value is
        ' overwritten for each group before any row reads it.
        Dim SubGroupisDr As Boolean = False
        ' AppSettings returns Nothing for a key that is not configured. The connection then has no
        ' target, and Open below throws before the grid is touched, because the grid is only
        ' cleared after Open succeeds.
        connectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        ' Using closes and disposes the connection when the method leaves, including when an
        ' exception is thrown.
        Using con As New SqlConnection(connectionString)

            ' Group-row figures: the two opening sums and the net of the group's transactions up
            ' to ToDate. They are reset at the start of every group, so nothing carries from one
            ' group row to the next. Subgroup and ledger rows use their own variables and never
            ' read these.
            Dim OpBalGrpDr As Decimal
            Dim OpBalGrpCr As Decimal
            Dim TotBalGrp As Decimal
            ' sqlcmd is reassigned to a fresh command for every query. sdr holds the asset-group
            ' reader open for the whole outer loop, so every nested query runs on con while sdr is
            ' still open. SqlClient permits that only when the connection string enables
            ' MultipleActiveResultSets.
            Dim sqlcmd As SqlCommand
            Dim sdr As SqlDataReader

            ' Opened once. Every command in the method is created on con, so no query opens a
            ' connection of its own, and the Using block closes con at the end.
            con.Open()

            ' Clearing first is required because AddToRow starts at 0 and assumes the grid holds
            ' only rows added here.
            DGVAssets.Rows.Clear()

            ' GROUP BY folds the ledger join so each asset group appears once. Only groups with at
            ' least one ledger that has a record for the current year and company are listed, in
            ' SortNo order. If there are none, the grid stays empty and DGVARows ends at 0.
            sqlcmd = New SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubPrimary='Assets' and (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo ORDER BY GrpMast.SortNo", con)
            ' The two-argument If passes CurAcYear through unless it is Nothing, in which case an
            ' empty string is sent, so @Year always has a value. Every query below builds @Year
            ' the same way, so all levels of the sheet read the same year.
            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
            ' Every query in the method also filters on the company, so ledgers and transactions
            ' of other companies never enter any total shown here.
            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' sdr yields one row per asset group and is advanced only by the outer loop. All of a
            ' group's nested work, including its subgroup and ledger rows, finishes before the
            ' next Read moves on.
            sdr = sqlcmd.ExecuteReader()
            ' SDataR is reused for each single-value query: the Dr and Cr opening sums and the
            ' direct transaction sum, at both group and subgroup level.
            Dim SDataR As SqlDataReader

            ' With no asset groups the loop body never runs, the grid stays empty after the Clear,
            ' and the visibility pass below sees zero rows.
            If sdr.HasRows Then
                Do While sdr.Read
                    ' This With block on DGVAssets stays open for the whole group, so every .Item
                    ' and .Rows call, down to the ledger rows, addresses this grid.
                    With DGVAssets
                        ' The new row's index equals AddToRow at this point, so every cell write
                        ' for the group row addresses it by that index rather than by the value
                        ' Rows.Add() returns.
                        .Rows.Add()
                        ' The group name is written without a leading indent and in DarkGoldenrod,
                        ' the same colour its amount gets. This sets group rows apart from the
                        ' blue subgroup rows and the default-coloured ledger rows.
                        .Item("AssetsCol", AddToRow).Value = sdr.Item("subgroup")
                        .Item("AssetsCol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                        ' agroupidcol ties the row to its GrpMast record. Subgroup rows fill the
                        ' same column, while ledger rows fill aledgeridcol instead.
                        .Item("agroupidcol", AddToRow).Value = sdr.Item("groupid")
                        'ON 11/06/09 - FOR ADDING ATTRIBUTE CALCULATIONS
                        OpBalGrpDr = 0
                        OpBalGrpCr = 0
                        TotBalGrp = 0
                        ' Only a SubGroup equal to the text "Cash on Hand" selects the cash path
                        ' for this group. The same test is repeated wherever the code chooses
                        ' between the two paths, always on the group reader sdr, including inside
                        ' subgroup rows.
                        SubGroupisDr = (sdr.Item("subgroup") = "Cash on Hand")

                        ' SUM without GROUP BY always returns one row. It is NULL when no ledger
                        ' of the group has a Dr opening for the year, and the DBNull tests below
                        ' turn that into 0.
                        sqlcmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", con)
                        ' A new command is built for each query, so its parameters are added
                        ' afresh each time. @GroupID comes from the current group row of sdr.
                        sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                        sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("GroupID"))
                        ' With CommandBehavior.CloseConnection, closing this reader would close
                        ' con as well. con must stay open for every later query, and it is the
                        ' Using block that finally closes it.
                        SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                        With SDataR
                            ' A SUM with no GROUP BY always yields one row, so HasRows is True and
                            ' the single Read positions on it. The value read may still be DBNull.
                            If .HasRows Then
                                .Read()
                                ' Opening sums are stored crossed for every group except "Cash on
                                ' Hand". For cash, the Dr total goes to OpBalGrpDr and the Cr
                                ' total below goes to OpBalGrpCr. For all other groups the Dr
                                ' total goes to OpBalGrpCr and the Cr total to OpBalGrpDr. This
                                ' matches the sign of TotBalGrp: for other groups TotBalGrp is
                                ' credit minus debit, so OpBalGrpDr must hold the credit side for
                                ' a positive TotBalGrp to add to it. Example, non-cash group with
                                ' Dr opening 100 and a debit of 50: OpBalGrpCr = 100, TotBalGrp =
                                ' -50, shown as 150 Dr.
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    ' The SQL names this column DrOpBal. Reading it as "dropbal"
                                    ' works because SqlDataReader falls back to a case-insensitive
                                    ' name match when the exact name is not found.
                                    If Not IsDBNull(SDataR.Item("dropbal")) Then
                                        OpBalGrpDr = SDataR.Item("dropbal")
                                    Else
                                        OpBalGrpDr = 0
                                    End If
                                Else
                                    ' Non-cash group: the Dr opening total lands in OpBalGrpCr.
                                    ' Example: two ledgers with Dr openings 60 and 40 give
                                    ' OpBalGrpCr = 100, while OpBalGrpDr stays 0 unless the Cr
                                    ' query below finds Cr openings.
                                    If Not IsDBNull(SDataR.Item("dropbal")) Then
                                        OpBalGrpCr = SDataR.Item("dropbal")
                                    Else
                                        OpBalGrpCr = 0
                                    End If
                                End If
                            End If
                        End With

                        ' This is the same sum restricted to Cr openings. Its result only ever
                        ' fills the side the Dr query did not, so the two sums never overwrite
                        ' each other.
                        sqlcmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", con)
                        sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                        sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("GroupID"))
                        ' Opened like the Dr reader, with CloseConnection. Its single row holds
                        ' CrOpBal, which is read below as "cropbal".
                        SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                        With SDataR
                            If .HasRows Then
                                .Read()
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    If Not IsDBNull(SDataR.Item("cropbal")) Then
                                        OpBalGrpCr = SDataR.Item("cropbal")
                                    Else
                                        OpBalGrpCr = 0
                                    End If
                                Else
                                    ' Non-cash group: the Cr opening total lands in OpBalGrpDr,
                                    ' completing the crossed pair. Example: Cr openings of 25 give
                                    ' OpBalGrpDr = 25, which TotBalGrp, as credit minus debit,
                                    ' then adds to.
                                    If Not IsDBNull(SDataR.Item("cropbal")) Then
                                        OpBalGrpDr = SDataR.Item("cropbal")
                                    Else
                                        OpBalGrpDr = 0
                                    End If
                                End If
                            End If
                        End With
                        ' "Cash on Hand" is balanced through the other side of each voucher, not
                        ' its own lines. For each cash line dated up to ToDate, the lines of the
                        ' same entry and voucher type with a different drcr are summed, and
                        ' TotBalGrp becomes their credit minus debit. Example: a receipt with cash
                        ' Dr 1000 against Sales Cr 1000 adds 1000 to AmtCr, so TotBalGrp = 1000, a
                        ' rise on the debit side held in OpBalGrpDr.
                        If sdr.Item("subgroup") = "Cash on Hand" Then
                            ' These readers, commands and totals are declared inside the cash
                            ' branch. They exist only for the cash group and start from zero each
                            ' time it is processed.
                            Dim strSqlLed As String
                            Dim sdr2 As SqlDataReader
                            ' AmtDr and AmtCr run across all cash lines of the group, so TotBalGrp
                            ' reflects every voucher that touched the group's ledgers up to
                            ' ToDate.
                            Dim AmtDr As Decimal
                            Dim AmtCr As Decimal
                            AmtCr = 0
                            AmtDr = 0

                            Dim TblCmd2 As SqlCommand
                            Dim sdr3 As SqlDataReader

                            ' Only transactions of the current accounting year dated on or before
                            ' ToDate count. The date is sent as a Date parameter.
                            strSqlLed = "SELECT * FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID"
                            ' TblCmd2 first holds this line query and is later reused for each
                            ' contra query. sdr2 keeps reading the lines because a reader stays
                            ' bound to the command that produced it, not to the variable.
                            TblCmd2 = New SqlCommand(strSqlLed, con)
                            TblCmd2.Parameters.AddWithValue("@GroupID", sdr.Item("groupid"))
                            ' ToDate.Date drops the time of day, so the cut-off is the start of
                            ' ToDate. A stored date without a time on that day still passes <=.
                            TblCmd2.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            TblCmd2.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                            TblCmd2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            ' SELECT * over the three-table join returns TransData columns
                            ' together with those of LedgerMast and GrpMast. Only drcr, entryrefno
                            ' and vouchertype are read from it, by name.
                            sdr2 = TblCmd2.ExecuteReader
                            If sdr2.HasRows Then
                                ' Each cash line triggers one contra query, so the number of round
                                ' trips grows with the number of cash lines up to ToDate.
                                Do While sdr2.Read
                                    Dim strSqlGrp As String
                                    ' A line marked "To" picks the same query as "Dr".
                                    If sdr2.Item("drcr") = "Dr" Or sdr2.Item("drcr") = "To" Then
                                        ' The column order differs between the two queries, but
                                        ' values are read by name below, so only the drcr filter
                                        ' and the sort change, and the sort does not affect the
                                        ' sums. Contra lines are matched by entry number, voucher
                                        ' type, company and year only, without the ToDate cut-off.
                                        strSqlGrp = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        ' Lines whose drcr is neither "Dr" nor "To", such as "Cr",
                                        ' take this form. It differs from the other only in column
                                        ' order and sort.
                                        strSqlGrp = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If
                                    TblCmd2 = New SqlCommand(strSqlGrp, con)
                                    ' drcr <> @DrCr returns the voucher's lines whose drcr text
                                    ' differs from this line's, and those are taken as the other
                                    ' side of the entry.
                                    TblCmd2.Parameters.AddWithValue("@DrCr", sdr2.Item("drcr"))
                                    TblCmd2.Parameters.AddWithValue("@EntryRefNo", sdr2.Item("entryrefno"))
                                    TblCmd2.Parameters.AddWithValue("@VoucherType", sdr2.Item("vouchertype"))
                                    TblCmd2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                    TblCmd2.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                    ' sdr3 is opened while sdr2 and sdr are still open on con,
                                    ' making three readers active at once at this depth.
                                    sdr3 = TblCmd2.ExecuteReader
                                    If sdr3.HasRows Then
                                        ' A contra line adds to both totals if it carries both a
                                        ' debit and a credit.
                                        Do While sdr3.Read
                                            ' Only positive amounts are added, so a zero in either
                                            ' column contributes nothing.
                                            If (sdr3.Item("debit")) > 0 Then
                                                AmtDr = AmtDr + sdr3.Item("debit")
                                            End If
                                            If (sdr3.Item("credit")) > 0 Then
                                                AmtCr = AmtCr + sdr3.Item("credit")
                                            End If
                                        Loop
                                    End If
                                    ' Closed after each cash line, so contra readers do not pile
                                    ' up on con while sdr2 advances to the next line.
                                    sdr3.Close()

                                Loop
                                ' Set only when the group has cash lines up to ToDate. Otherwise
                                ' TotBalGrp keeps 0 and only opening balances are shown.
                                TotBalGrp = AmtCr - AmtDr
                            End If
                            ' Closed whether or not it had rows, before the group's amount is
                            ' worked out.
                            sdr2.Close()
                        Else
                            ' Because of GROUP BY, a group with no transactions up to ToDate
                            ' returns no row at all. HasRows is then False and TotBalGrp keeps the
                            ' 0 set above. Only the first row returned is read.
                            sqlcmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", con)
                            ' The filter values match the cash path's line query, so both paths
                            ' look at the same set of transaction lines. They differ only in how
                            ' those lines are totalled.
                            sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("groupid"))
                            sqlcmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            ' Opened with CloseConnection like the opening-sum readers. The Using
                            ' block still owns closing con.
                            SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                            With SDataR
                                If .HasRows Then
                                    .Read()
                                    ' The GROUP BY returns a row only when the group has matching
                                    ' lines, and CDec then converts the summed credit minus debit.
                                    ' Example: credits 300 and debits 500 give TotBalGrp = -200, a
                                    ' net debit.
                                    TotBalGrp = CDec(SDataR.Item("balamt"))
                                End If
                            End With
                        End If
                        ' The net is OpBalGrpDr + TotBalGrp - OpBalGrpCr, split by the sign of
                        ' TotBalGrp so the amount written is always positive and the side goes
                        ' into agrpPlusCol. Example: OpBalGrpDr 100, OpBalGrpCr 30, TotBalGrp 50
                        ' gives 120. With TotBalGrp -40, OpBalGrpCr 10 and OpBalGrpDr 20, the next
                        ' branch gives 40 + 10 - 20 = 30. When both sides are equal no branch
                        ' writes, the amount cell stays empty and the row is hidden at the end.
                        If TotBalGrp > 0 Then
                            ' A positive TotBalGrp adds to OpBalGrpDr, and if that sum exceeds
                            ' OpBalGrpCr the surplus sits on the OpBalGrpDr side. Example:
                            ' OpBalGrpDr 0, TotBalGrp 80 and OpBalGrpCr 30 give 50.
                            If TotBalGrp + OpBalGrpDr > OpBalGrpCr Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber(OpBalGrpDr + TotBalGrp - OpBalGrpCr, 2)
                                ' "Cash on Hand" labels the OpBalGrpDr side "Dr" and other groups
                                ' label it "Cr". This mirrors the crossed opening sums, so a Dr
                                ' opening ends up labelled "Dr" in both cases.
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    ' For cash, OpBalGrpDr holds Dr openings plus the credits of
                                    ' contra lines, and both increase the cash debit, so the
                                    ' surplus is labelled "Dr".
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    ' SubGroupisDr is True in every branch for "Cash on Hand" and
                                    ' False for other groups. It is also set at the start of each
                                    ' group, so a group whose net is zero still uses its own value.
                                    SubGroupisDr = True
                                Else
                                    ' For other groups OpBalGrpDr holds Cr openings and TotBalGrp
                                    ' is a net credit, so the same surplus is a credit balance and
                                    ' is labelled "Cr".
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = False
                                End If
                                ' The amount is coloured like the group name, so the figure reads
                                ' as part of the group row.
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf OpBalGrpCr > (OpBalGrpDr + TotBalGrp) Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber(OpBalGrpCr - (TotBalGrp + OpBalGrpDr), 2)
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = True
                                Else
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    SubGroupisDr = False
                                End If
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        ElseIf TotBalGrp < 0 Then
                            ' A negative TotBalGrp adds its size to OpBalGrpCr. Example:
                            ' OpBalGrpCr 0, TotBalGrp -70 and OpBalGrpDr 20 give 50 on the
                            ' OpBalGrpCr side.
                            If Math.Abs(TotBalGrp) + OpBalGrpCr > OpBalGrpDr Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber((Math.Abs(TotBalGrp) + OpBalGrpCr) - OpBalGrpDr, 2)
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = True
                                Else
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    SubGroupisDr = False
                                End If
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf OpBalGrpDr > (OpBalGrpCr + Math.Abs(TotBalGrp)) Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber(OpBalGrpDr - (Math.Abs(TotBalGrp) + OpBalGrpCr), 2)
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    SubGroupisDr = True
                                Else
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = False
                                End If
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        Else
                            ' With no transaction total, only the openings decide. Example:
                            ' OpBalGrpCr 80 and OpBalGrpDr 30 give 50, labelled "Cr" for cash and
                            ' "Dr" for any other group.
                            If OpBalGrpCr > OpBalGrpDr Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber(OpBalGrpCr - OpBalGrpDr, 2)
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = True
                                Else
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    SubGroupisDr = False
                                End If
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf OpBalGrpCr < OpBalGrpDr Then
                                .Item("aamountcol", AddToRow).Value = FormatNumber(OpBalGrpDr - OpBalGrpCr, 2)
                                If sdr.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", AddToRow).Value = "Dr"
                                    SubGroupisDr = True
                                Else
                                    .Item("agrpPlusCol", AddToRow).Value = "Cr"
                                    SubGroupisDr = False
                                End If
                                .Item("aamountcol", AddToRow).Style.ForeColor = Color.DarkGoldenrod
                            End If

                        End If
                        ' DoEvents lets the form repaint and take input between rows, since each
                        ' group can run many nested queries.
                        My.Application.DoEvents()
                        ' TrBalGrpType "Group" stops at group rows. "SubGroup" adds subgroup rows
                        ' but no ledgers. Any other value lists all three levels.
                        If TrBalGrpType <> "Group" Then
                            ' sdrSubGrps is opened while sdr is still on the group row, and it is
                            ' read to the end inside this group.
                            Dim sdrSubGrps As SqlDataReader
                            ' Subgroups are GrpMast rows with the group's own SubGroup and
                            ' GroupID, so every subgroup row shares the group's GroupID. Each
                            ' distinct GroupName gives one row.
                            sqlcmd = New SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", con)
                            ' @SubGroup and @GroupID both come from the current group row, so only
                            ' GrpMast rows of this exact group qualify.
                            sqlcmd.Parameters.AddWithValue("@SubGroup", sdr.Item("SubGroup"))
                            sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("GroupID"))
                            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            sdrSubGrps = sqlcmd.ExecuteReader()
                            ' When nothing qualifies, the group row stands alone with no subgroup
                            ' or ledger rows, even when the full listing is asked for, because the
                            ' ledger listing also sits inside this loop.
                            If sdrSubGrps.HasRows Then
                                Do While sdrSubGrps.Read()
                                    ' A null GroupName adds no subgroup row. The ElseIf below then
                                    ' lists the group's ledgers directly under the group row.
                                    If Not IsDBNull(sdrSubGrps.Item("groupname")) Then
                                        With DGVAssets
                                            ' Example of indexing with the full listing: group row
                                            ' at 0, its subgroup row at 1, three ledger rows at 2,
                                            ' 3 and 4. The increment after the group then sets
                                            ' AddToRow to 5 for the next group row.
                                            AddToRow = AddToRow + 1
                                            .Rows.Add()
                                            ' Subgroup names pass 5 to CurBalance.Replicate and
                                            ' ledger names pass 10, so the two levels differ in
                                            ' the prefix before the name.
                                            .Item("AssetsCol", AddToRow).Value = CurBalance.Replicate(" ", 5) & sdrSubGrps.Item("groupname")
                                            ' Subgroup names are blue, which sets them apart from
                                            ' the DarkGoldenrod group rows and the
                                            ' default-coloured ledger rows.
                                            .Item("AssetsCol", AddToRow).Style.ForeColor = Color.Blue
                                            ' The subgroup query filters on the group's GroupID,
                                            ' so this value equals the ID stored on the group row
                                            ' above.
                                            .Item("agroupidcol", AddToRow).Value = sdrSubGrps.Item("groupid")
                                            ' aIsLedgerRowcol holds the text "False" on subgroup
                                            ' rows and "True" on ledger rows. Group rows leave it
                                            ' unset.
                                            .Item("aIsLedgerRowcol", AddToRow).Value = "False" '**** ON 10/02/09 ..FOR AVOIDING COMMA ERROR
                                            ' These subgroup figures mirror the group's three and
                                            ' are kept apart from them, so the values already
                                            ' written for the group row are not disturbed.
                                            Dim OpBalDr2 As Decimal
                                            Dim OpBalCr2 As Decimal
                                            Dim TotBal2 As Decimal
                                            ' Reset for each subgroup so a query that finds
                                            ' nothing leaves zeros.
                                            OpBalDr2 = 0
                                            OpBalCr2 = 0
                                            TotBal2 = 0

                                            ' This is the same Dr opening sum as at group level,
                                            ' keyed by the subgroup's GroupID. Since that ID is
                                            ' the group's own, the sum covers the same ledgers.
                                            sqlcmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", con)
                                            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                            sqlcmd.Parameters.AddWithValue("@GroupID", sdrSubGrps.Item("GroupID"))
                                            ' Opened with CloseConnection like the group-level
                                            ' readers.
                                            SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            With SDataR
                                                If .HasRows Then
                                                    .Read()
                                                    ' Subgroup opening sums are crossed by the same
                                                    ' "Cash on Hand" rule as the group, tested on the
                                                    ' outer group's SubGroup.
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(SDataR.Item("dropbal")) Then
                                                            OpBalDr2 = SDataR.Item("dropbal")
                                                        Else
                                                            OpBalDr2 = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(SDataR.Item("dropbal")) Then
                                                            OpBalCr2 = SDataR.Item("dropbal")
                                                        Else
                                                            OpBalCr2 = 0
                                                        End If
                                                    End If
                                                End If
                                            End With

                                            ' Cr opening sum for the subgroup. It fills whichever
                                            ' side the Dr query left, using the same crossing as
                                            ' the group.
                                            sqlcmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", con)
                                            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                            sqlcmd.Parameters.AddWithValue("@GroupID", sdrSubGrps.Item("GroupID"))
                                            SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            With SDataR
                                                If .HasRows Then
                                                    .Read()
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(SDataR.Item("cropbal")) Then
                                                            OpBalCr2 = SDataR.Item("cropbal")
                                                        Else
                                                            OpBalCr2 = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(SDataR.Item("cropbal")) Then
                                                            OpBalDr2 = SDataR.Item("cropbal")
                                                        Else
                                                            OpBalDr2 = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            ' The cash subgroup uses the same contra-line balance
                                            ' as the cash group, limited to this subgroup's
                                            ' GroupID.
                                            If sdr.Item("subgroup") = "Cash on Hand" Then
                                                Dim SqlLedStr As String
                                                Dim LedTblCmd As SqlCommand
                                                Dim LedSDR As SqlDataReader
                                                Dim LedTrAmount As Decimal
                                                Dim LedTrAmtCr As Decimal
                                                LedTrAmtCr = 0
                                                LedTrAmount = 0
                                                ' Same line query as for the cash group, keyed by
                                                ' the subgroup's GroupID.
                                                SqlLedStr = "SELECT * FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID"
                                                LedTblCmd = New SqlCommand(SqlLedStr, con)
                                                LedTblCmd.Parameters.AddWithValue("@GroupID", sdrSubGrps.Item("groupid"))
                                                LedTblCmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                LedTblCmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                LedTblCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                ' LedSDR is the line reader for the subgroup, and
                                                ' each line it returns again opens a contra reader.
                                                LedSDR = LedTblCmd.ExecuteReader
                                                If LedSDR.HasRows Then
                                                    Do While LedSDR.Read
                                                        Dim TransGrpstr2 As String
                                                        ' "Dr" and "To" lines take the credit-first form and
                                                        ' any other marker the debit-first form. The choice
                                                        ' does not change the sums.
                                                        If LedSDR.Item("drcr") = "Dr" Or LedSDR.Item("drcr") = "To" Then
                                                            TransGrpstr2 = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                        Else
                                                            TransGrpstr2 = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                        End If
                                                        Dim TrGrpTblCmd2 As SqlCommand
                                                        Dim TransGrpsDr2 As SqlDataReader
                                                        ' A fresh command is built per line, as at group
                                                        ' level.
                                                        TrGrpTblCmd2 = New SqlCommand(TransGrpstr2, con)
                                                        TrGrpTblCmd2.Parameters.AddWithValue("@DrCr", LedSDR.Item("drcr"))
                                                        TrGrpTblCmd2.Parameters.AddWithValue("@EntryRefNo", LedSDR.Item("entryrefno"))
                                                        TrGrpTblCmd2.Parameters.AddWithValue("@VoucherType", LedSDR.Item("vouchertype"))
                                                        TrGrpTblCmd2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                        TrGrpTblCmd2.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                        TransGrpsDr2 = TrGrpTblCmd2.ExecuteReader
                                                        If TransGrpsDr2.HasRows Then
                                                            Do While TransGrpsDr2.Read
                                                                ' LedTrAmount collects contra debits and LedTrAmtCr
                                                                ' contra credits, and TotBal2 becomes credit minus
                                                                ' debit after the loop.
                                                                If (TransGrpsDr2.Item("debit")) > 0 Then
                                                                    LedTrAmount = LedTrAmount + TransGrpsDr2.Item("debit")
                                                                End If
                                                                If (TransGrpsDr2.Item("credit")) > 0 Then
                                                                    LedTrAmtCr = LedTrAmtCr + TransGrpsDr2.Item("credit")
                                                                End If
                                                            Loop
                                                        End If
                                                        ' Closed after each line, so the next line can open
                                                        ' its own contra reader.
                                                        TransGrpsDr2.Close()
                                                    Loop
                                                    ' Set only when the subgroup has lines up to ToDate;
                                                    ' otherwise TotBal2 stays 0.
                                                    TotBal2 = LedTrAmtCr - LedTrAmount
                                                End If
                                                ' Closed before the subgroup amount is written.
                                                LedSDR.Close()
                                            Else
                                                ' Non-cash subgroup: the direct credit-minus-debit
                                                ' sum over the subgroup's ledgers up to ToDate.
                                                ' Because of the GROUP BY, no lines means no row,
                                                ' and TotBal2 keeps its reset 0.
                                                sqlcmd = New SqlCommand("SELECT SUM(TransData.Credit - TransData.Debit) AS BALAMT FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", con)
                                                sqlcmd.Parameters.AddWithValue("@GroupID", sdrSubGrps.Item("groupid"))
                                                sqlcmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                SDataR = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                                                With SDataR
                                                    If .HasRows Then
                                                        .Read()
                                                        ' Unlike the group-level read, this one tests for a
                                                        ' NULL sum and takes it as 0.
                                                        If Not IsDBNull(SDataR.Item("balamt")) Then
                                                            TotBal2 = SDataR.Item("balamt")
                                                        Else
                                                            TotBal2 = 0
                                                        End If
                                                    End If
                                                End With
                                            End If
                                            ' Same net and side rules as the group row. Results go
                                            ' to aledtotcol and apluscol instead of the group's
                                            ' columns.
                                            If TotBal2 > 0 Then
                                                ' Example for a non-cash subgroup: OpBalDr2 0,
                                                ' TotBal2 120 and OpBalCr2 20 write 100 in
                                                ' aledtotcol with "Cr" in apluscol.
                                                If TotBal2 + OpBalDr2 > OpBalCr2 Then
                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBalDr2 + TotBal2 - OpBalCr2, 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    End If
                                                    ' Subgroup amounts are blue like the subgroup name.
                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                ElseIf OpBalCr2 > OpBalDr2 + TotBal2 Then
                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBalCr2 - (TotBal2 + OpBalDr2), 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    End If
                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                End If
                                            ElseIf TotBal2 < 0 Then
                                                ' Example for a non-cash subgroup: OpBalCr2 30,
                                                ' TotBal2 -50 and OpBalDr2 10 give 80 - 10 = 70,
                                                ' labelled "Dr".
                                                If Math.Abs(TotBal2) + OpBalCr2 > OpBalDr2 Then

                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber((Math.Abs(TotBal2) + OpBalCr2) - OpBalDr2, 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    End If

                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                ElseIf OpBalDr2 > (OpBalCr2 + Math.Abs(TotBal2)) Then

                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBalDr2 - (Math.Abs(TotBal2) + OpBalCr2), 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    End If

                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                End If
                                            Else
                                                ' With no transaction total, the larger opening
                                                ' wins. Equal openings write nothing to either cell.
                                                If OpBalCr2 > OpBalDr2 Then
                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBalCr2 - OpBalDr2, 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    End If
                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                ElseIf OpBalCr2 < OpBalDr2 Then
                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBalDr2 - OpBalCr2, 2)
                                                    If sdr.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                    End If
                                                    .Item("aledtotcol", AddToRow).Style.ForeColor = Color.Blue
                                                End If
                                            End If
                                            ' Yields to the message loop after each subgroup row,
                                            ' before its ledgers are read.
                                            My.Application.DoEvents()
                                            ' Ledgers are listed only when TrBalGrpType is neither
                                            ' "Group" nor "SubGroup". Under "SubGroup" the listing
                                            ' stops at this subgroup row.
                                            If TrBalGrpType <> "SubGroup" Then
                                                Dim sdrLed2 As SqlDataReader
                                                ' Grouping on every selected column acts as DISTINCT
                                                ' over the join, so identical ledger-year rows
                                                ' appear only once.
                                                sqlcmd = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", con)
                                                ' Ledgers are picked by the outer group's GroupID,
                                                ' which equals the subgroup's GroupID from the query
                                                ' above.
                                                sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("GroupID"))
                                                sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                ' sdrLed2 stays open while each ledger's own totals
                                                ' are queried below.
                                                sdrLed2 = sqlcmd.ExecuteReader()
                                                If sdrLed2.HasRows Then
                                                    Do While sdrLed2.Read
                                                        ' Each ledger gets its own row directly after the
                                                        ' subgroup row or the previous ledger row.
                                                        AddToRow = AddToRow + 1
                                                        .Rows.Add()
                                                        .Item("AssetsCol", AddToRow).Value = CurBalance.Replicate(" ", 10) & sdrLed2.Item("ledgername")
                                                        ' aledgeridcol carries the ledger's ID. Group and
                                                        ' subgroup rows leave it unset.
                                                        .Item("aledgeridcol", AddToRow).Value = sdrLed2.Item("ledgerid")
                                                        .Item("aIsLedgerRowcol", AddToRow).Value = "True" '**** ON 10/02/09 ..FOR AVOIDING COMMA ERROR
                                                        ' Per-ledger figures, reset for each ledger. A
                                                        ' ledger with no opening and no transactions ends
                                                        ' with all three at zero and gets no amount written.
                                                        Dim OpBal3 As Decimal
                                                        Dim OpDr2 As Decimal
                                                        Dim LedTotAmt As Decimal
                                                        OpBal3 = 0
                                                        OpDr2 = 0
                                                        LedTotAmt = 0
                                                        ' Opening balances are split as at group level.
                                                        ' OpBal3 holds the amount on the side a positive
                                                        ' LedTotAmt moves toward, and OpDr2 holds the
                                                        ' opposite side. With SubGroupisDr False, LedTotAmt
                                                        ' is credit minus debit, so a Cr opening goes to
                                                        ' OpBal3. With it True, LedTotAmt comes from contra
                                                        ' lines and is positive for debits, so a Dr opening
                                                        ' goes to OpBal3. A DrCr other than "Dr" or "Cr"
                                                        ' leaves both at zero.
                                                        If Not SubGroupisDr Then
                                                            ' Example with SubGroupisDr False: a Dr opening of
                                                            ' 200 gives OpDr2 = 200 and OpBal3 = 0, and a Cr
                                                            ' opening of 200 gives the reverse.
                                                            If sdrLed2.Item("DrCr") = "Dr" Then
                                                                OpDr2 = sdrLed2.Item("opbalance")
                                                                OpBal3 = 0
                                                            ElseIf sdrLed2.Item("DrCr") = "Cr" Then
                                                                OpDr2 = 0
                                                                OpBal3 = sdrLed2.Item("opbalance")
                                                            End If
                                                        Else
                                                            ' With SubGroupisDr True the sides swap: a Cr
                                                            ' opening goes to OpDr2 and a Dr opening goes to
                                                            ' OpBal3.
                                                            If sdrLed2.Item("DrCr") = "Cr" Then
                                                                OpDr2 = sdrLed2.Item("opbalance")
                                                                OpBal3 = 0
                                                            ElseIf sdrLed2.Item("DrCr") = "Dr" Then
                                                                OpDr2 = 0
                                                                OpBal3 = sdrLed2.Item("opbalance")
                                                            End If
                                                        End If
                                                        ' sdrCalc2 serves both paths: it is the line reader
                                                        ' for the contra method, or the reader of the single
                                                        ' direct sum.
                                                        Dim sdrCalc2 As SqlDataReader
                                                        Dim AmtDr2 As Decimal
                                                        Dim AmtCr2 As Decimal

                                                        ' With SubGroupisDr True the ledger is balanced
                                                        ' through contra lines, as for the cash group.
                                                        ' Otherwise a direct credit-minus-debit sum is used.
                                                        If SubGroupisDr = True Then
                                                            Dim strSqlLed2 As String
                                                            Dim TblCmd As SqlCommand
                                                            ' These totals start at zero for each ledger, unlike
                                                            ' the group's, which run across all lines of the
                                                            ' group.
                                                            AmtCr2 = 0
                                                            AmtDr2 = 0

                                                            ' The contra method here is keyed by LedgerID and by
                                                            ' the transaction's own CompID, without the GrpMast
                                                            ' join that the group-level query uses.
                                                            strSqlLed2 = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"

                                                            TblCmd = New SqlCommand(strSqlLed2, con)
                                                            TblCmd.Parameters.AddWithValue("@LedgerID", sdrLed2.Item("ledgerid"))
                                                            TblCmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                            TblCmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                            TblCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                            ' sdrCalc2 reads the ledger's own lines up to
                                                            ' ToDate, and each line sends a contra query as at
                                                            ' group level.
                                                            sdrCalc2 = TblCmd.ExecuteReader
                                                            If sdrCalc2.HasRows Then
                                                                Do While sdrCalc2.Read
                                                                    Dim strSqlGrp2 As String
                                                                    If sdrCalc2.Item("drcr") = "Dr" Or sdrCalc2.Item("drcr") = "To" Then
                                                                        strSqlGrp2 = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                    Else
                                                                        strSqlGrp2 = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                    End If
                                                                    Dim TblCmd3 As SqlCommand
                                                                    Dim sdr3 As SqlDataReader
                                                                    ' A command and reader are created per line and are
                                                                    ' scoped to this loop iteration.
                                                                    TblCmd3 = New SqlCommand(strSqlGrp2, con)
                                                                    TblCmd3.Parameters.AddWithValue("@DrCr", sdrCalc2.Item("drcr"))
                                                                    TblCmd3.Parameters.AddWithValue("@EntryRefNo", sdrCalc2.Item("entryrefno"))
                                                                    TblCmd3.Parameters.AddWithValue("@VoucherType", sdrCalc2.Item("vouchertype"))
                                                                    TblCmd3.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                                    TblCmd3.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                                    sdr3 = TblCmd3.ExecuteReader
                                                                    If sdr3.HasRows Then
                                                                        Do While sdr3.Read
                                                                            ' AmtDr2 and AmtCr2 gather contra debits and credits
                                                                            ' across all of this ledger's lines.
                                                                            If (sdr3.Item("debit")) > 0 Then
                                                                                AmtDr2 = AmtDr2 + sdr3.Item("debit")
                                                                            End If
                                                                            If (sdr3.Item("credit")) > 0 Then
                                                                                AmtCr2 = AmtCr2 + sdr3.Item("credit")
                                                                            End If
                                                                        Loop
                                                                    End If
                                                                    ' Closed after each line, before the next contra
                                                                    ' query runs.
                                                                    sdr3.Close()

                                                                Loop
                                                                ' Example: contra credits 900 and contra debits 400
                                                                ' give LedTotAmt 500, which is shown on the "Dr"
                                                                ' side for a cash ledger.
                                                                LedTotAmt = AmtCr2 - AmtDr2
                                                            End If
                                                            ' Closed whether or not the ledger had lines.
                                                            ' LedTotAmt stays 0 when it had none.
                                                            sdrCalc2.Close()
                                                        Else
                                                            ' Without GROUP BY this SUM always returns one row,
                                                            ' which is NULL when the ledger has no transactions
                                                            ' up to ToDate; the DBNull test turns that into 0.
                                                            sqlcmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", con)
                                                            sqlcmd.Parameters.AddWithValue("@LedgerID", sdrLed2.Item("ledgerid"))
                                                            sqlcmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                            sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                            ' Opened with CloseConnection, like the group-level
                                                            ' sum readers.
                                                            sdrCalc2 = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                                                            With sdrCalc2
                                                                If .HasRows Then
                                                                    .Read()
                                                                    If Not IsDBNull(sdrCalc2.Item("balamt")) Then
                                                                        LedTotAmt = sdrCalc2.Item("balamt")
                                                                    Else
                                                                        LedTotAmt = 0
                                                                    End If
                                                                End If
                                                            End With
                                                        End If
                                                        ' A positive LedTotAmt adds to OpBal3 and is set
                                                        ' against OpDr2. Example with SubGroupisDr False:
                                                        ' OpDr2 200 and LedTotAmt 500 give 300 Cr, while
                                                        ' LedTotAmt 150 gives 50 Dr. LedTotAmt equal to
                                                        ' OpDr2 writes nothing, so the row is hidden. With
                                                        ' SubGroupisDr True the labels swap.
                                                        If LedTotAmt > 0 Then
                                                            ' OpBal3 sits on the side a positive total moves
                                                            ' toward, so the two add. Example: OpBal3 100 and
                                                            ' LedTotAmt 40 give 140, labelled "Cr" when
                                                            ' SubGroupisDr is False and "Dr" when it is True.
                                                            If OpBal3 > 0 Then
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal3 + LedTotAmt, 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                End If
                                                            ElseIf OpDr2 > 0 Then
                                                                If LedTotAmt > OpDr2 Then
                                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(LedTotAmt - OpDr2, 2)
                                                                    If SubGroupisDr = True Then
                                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                                    Else
                                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                                    End If
                                                                ElseIf LedTotAmt < OpDr2 Then
                                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr2 - LedTotAmt, 2)
                                                                    If SubGroupisDr = True Then
                                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                                    Else
                                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                                    End If
                                                                End If
                                                            Else
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(LedTotAmt, 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                End If
                                                            End If
                                                        ElseIf LedTotAmt < 0 Then
                                                            ' A negative total works against OpBal3. Example
                                                            ' with SubGroupisDr False: OpBal3 100 and LedTotAmt
                                                            ' -150 give 50 "Dr", LedTotAmt -30 gives 70 "Cr",
                                                            ' and LedTotAmt -100 writes nothing.
                                                            If OpBal3 > 0 Then
                                                                If Math.Abs(LedTotAmt) > OpBal3 Then
                                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(Math.Abs(LedTotAmt) - OpBal3, 2)
                                                                    If SubGroupisDr = True Then
                                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                                    Else
                                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                                    End If
                                                                ElseIf Math.Abs(LedTotAmt) < OpBal3 Then
                                                                    .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal3 - Math.Abs(LedTotAmt), 2)
                                                                    If SubGroupisDr = True Then
                                                                        .Item("apluscol", AddToRow).Value = "Dr"
                                                                    Else
                                                                        .Item("apluscol", AddToRow).Value = "Cr"
                                                                    End If
                                                                End If
                                                            ElseIf OpDr2 > 0 Then
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr2 + Math.Abs(LedTotAmt), 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                End If
                                                            Else
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(Math.Abs(LedTotAmt), 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                End If
                                                            End If
                                                        Else
                                                            ' LedTotAmt is zero here, either because the ledger
                                                            ' had no lines up to ToDate or because its lines
                                                            ' cancel out. Only the opening is shown, labelled
                                                            ' with its own side.
                                                            If OpDr2 > 0 Then
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr2, 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                End If
                                                            ElseIf OpBal3 > 0 Then
                                                                .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal3, 2)
                                                                If SubGroupisDr = True Then
                                                                    .Item("apluscol", AddToRow).Value = "Dr"
                                                                Else
                                                                    .Item("apluscol", AddToRow).Value = "Cr"
                                                                End If
                                                            End If
                                                        End If
                                                        ' Yields after each ledger row, the finest step at
                                                        ' which the form can repaint.
                                                        My.Application.DoEvents()
                                                    Loop
                                                End If
                                            End If
                                        End With
                                    ElseIf TrBalGrpType <> "SubGroup" Then
                                        Dim sdrLed3 As SqlDataReader
                                        ' This is identical to the ledger query under a subgroup
                                        ' row and is again keyed by the group's GroupID, so the
                                        ' same ledgers appear with the same figures.
                                        sqlcmd = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", con)
                                        sqlcmd.Parameters.AddWithValue("@GroupID", sdr.Item("GroupID"))
                                        sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                        sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                        sdrLed3 = sqlcmd.ExecuteReader()
                                        If sdrLed3.HasRows Then
                                            Do While sdrLed3.Read
                                                ' These ledger rows follow the group row directly,
                                                ' indented like those under a subgroup row.
                                                AddToRow = AddToRow + 1
                                                .Rows.Add()
                                                .Item("AssetsCol", AddToRow).Value = CurBalance.Replicate(" ", 10) & sdrLed3.Item("ledgername")
                                                .Item("aledgeridcol", AddToRow).Value = sdrLed3.Item("ledgerid")
                                                .Item("aIsLedgerRowcol", AddToRow).Value = "True" '**** ON 10/02/09 ..FOR AVOIDING COMMA ERROR
                                                ' Per-ledger figures for this branch: OpBal plays
                                                ' the role of OpBal3 and OpDr that of OpDr2 above.
                                                Dim OpBal As Decimal
                                                Dim OpDr As Decimal
                                                Dim LedTotAmt As Decimal
                                                OpBal = 0
                                                OpDr = 0
                                                LedTotAmt = 0

                                                ' Same opening split as for ledger rows under a
                                                ' subgroup row.
                                                If Not SubGroupisDr Then
                                                    ' Example with SubGroupisDr False: a Dr opening of
                                                    ' 60 gives OpDr 60 and a Cr opening of 60 gives
                                                    ' OpBal 60. With SubGroupisDr True the assignments
                                                    ' swap.
                                                    If sdrLed3.Item("DrCr") = "Dr" Then
                                                        OpDr = sdrLed3.Item("opbalance")
                                                        OpBal = 0
                                                    ElseIf sdrLed3.Item("DrCr") = "Cr" Then
                                                        OpDr = 0
                                                        OpBal = sdrLed3.Item("opbalance")
                                                    End If
                                                Else
                                                    If sdrLed3.Item("DrCr") = "Cr" Then
                                                        OpDr = sdrLed3.Item("opbalance")
                                                        OpBal = 0
                                                    ElseIf sdrLed3.Item("DrCr") = "Dr" Then
                                                        OpDr = 0
                                                        OpBal = sdrLed3.Item("opbalance")
                                                    End If
                                                End If
                                                Dim sdrCalc As SqlDataReader
                                                ' These AmtDr and AmtCr are local to the ledger loop
                                                ' and separate from the group-level totals of the
                                                ' same names, which live only in the cash branch's
                                                ' own block.
                                                Dim AmtDr As Decimal
                                                Dim AmtCr As Decimal

                                                If SubGroupisDr = True Then
                                                    Dim strSqlLed2 As String
                                                    Dim TblCmd As SqlCommand
                                                    ' Reset for every ledger before its lines are read.
                                                    AmtCr = 0
                                                    AmtDr = 0
                                                    ' Same ledger-keyed line query as for ledger rows
                                                    ' under a subgroup row.
                                                    strSqlLed2 = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"

                                                    TblCmd = New SqlCommand(strSqlLed2, con)
                                                    TblCmd.Parameters.AddWithValue("@LedgerID", sdrLed3.Item("ledgerid"))
                                                    TblCmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    TblCmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                    TblCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                    ' sdrCalc reads the ledger's lines, and each line
                                                    ' opens the contra reader SDR1 below.
                                                    sdrCalc = TblCmd.ExecuteReader
                                                    If sdrCalc.HasRows Then
                                                        Do While sdrCalc.Read
                                                            Dim strSqlGrp2 As String
                                                            If sdrCalc.Item("drcr") = "Dr" Or sdrCalc.Item("drcr") = "To" Then
                                                                strSqlGrp2 = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                            Else
                                                                strSqlGrp2 = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                            End If
                                                            Dim TblCmd1 As SqlCommand
                                                            Dim SDR1 As SqlDataReader
                                                            ' A command and reader are created per line, as in
                                                            ' the other contra loops.
                                                            TblCmd1 = New SqlCommand(strSqlGrp2, con)
                                                            TblCmd1.Parameters.AddWithValue("@DrCr", sdrCalc.Item("drcr"))
                                                            TblCmd1.Parameters.AddWithValue("@EntryRefNo", sdrCalc.Item("entryrefno"))
                                                            TblCmd1.Parameters.AddWithValue("@VoucherType", sdrCalc.Item("vouchertype"))
                                                            TblCmd1.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                            TblCmd1.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                            SDR1 = TblCmd1.ExecuteReader
                                                            If SDR1.HasRows Then
                                                                Do While SDR1.Read
                                                                    ' Contra debits and credits of every line of this
                                                                    ' ledger accumulate here.
                                                                    If (SDR1.Item("debit")) > 0 Then
                                                                        AmtDr = AmtDr + SDR1.Item("debit")
                                                                    End If
                                                                    If (SDR1.Item("credit")) > 0 Then
                                                                        AmtCr = AmtCr + SDR1.Item("credit")
                                                                    End If
                                                                Loop
                                                            End If
                                                            ' Closed after each line, before the next contra
                                                            ' query runs.
                                                            SDR1.Close()

                                                        Loop
                                                        ' Example: contra credits 300 and contra debits 500
                                                        ' give LedTotAmt -200, which is shown on the "Cr"
                                                        ' side for a cash ledger without an opening.
                                                        LedTotAmt = AmtCr - AmtDr
                                                    End If
                                                    ' Closed whether or not any lines were found.
                                                    sdrCalc.Close()
                                                Else
                                                    ' Direct sum for a non-cash group's ledger, the same
                                                    ' query as under a subgroup row.
                                                    sqlcmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", con)
                                                    sqlcmd.Parameters.AddWithValue("@LedgerID", sdrLed3.Item("ledgerid"))
                                                    sqlcmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    sqlcmd.Parameters.AddWithValue("@Year", If(easyaccount.CompSetModule.CurAcYear, ""))
                                                    sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                                    ' Opened with CloseConnection like the other
                                                    ' single-sum readers.
                                                    sdrCalc = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                                                    With sdrCalc
                                                        If .HasRows Then
                                                            .Read()
                                                            If Not IsDBNull(sdrCalc.Item("balamt")) Then
                                                                LedTotAmt = sdrCalc.Item("balamt")
                                                            Else
                                                                LedTotAmt = 0
                                                            End If
                                                        End If
                                                    End With
                                                End If
                                                ' Same net and side rules as the ledger rows above.
                                                If LedTotAmt > 0 Then
                                                    ' Example with SubGroupisDr False: OpBal 50 and
                                                    ' LedTotAmt 25 give 75 "Cr".
                                                    If OpBal > 0 Then
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal + LedTotAmt, 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        End If
                                                    ElseIf OpDr > 0 Then
                                                        ' Example with SubGroupisDr False: OpDr 100 and
                                                        ' LedTotAmt 160 give 60 "Cr", and LedTotAmt 40 gives
                                                        ' 60 "Dr".
                                                        If LedTotAmt > OpDr Then
                                                            .Item("aledtotcol", AddToRow).Value = FormatNumber(LedTotAmt - OpDr, 2)
                                                            If SubGroupisDr = True Then
                                                                .Item("apluscol", AddToRow).Value = "Dr"
                                                            Else
                                                                .Item("apluscol", AddToRow).Value = "Cr"
                                                            End If
                                                        ElseIf LedTotAmt < OpDr Then
                                                            .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr - LedTotAmt, 2)
                                                            If SubGroupisDr = True Then
                                                                .Item("apluscol", AddToRow).Value = "Cr"
                                                            Else
                                                                .Item("apluscol", AddToRow).Value = "Dr"
                                                            End If
                                                        End If
                                                    Else
                                                        ' With no opening, the positive total is shown
                                                        ' alone.
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(LedTotAmt, 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        End If
                                                    End If
                                                ElseIf LedTotAmt < 0 Then
                                                    ' Example with SubGroupisDr True: OpBal 300 and
                                                    ' LedTotAmt -100 give 200 "Dr", and LedTotAmt -400
                                                    ' gives 100 "Cr".
                                                    If OpBal > 0 Then
                                                        If Math.Abs(LedTotAmt) > OpBal Then
                                                            .Item("aledtotcol", AddToRow).Value = FormatNumber(Math.Abs(LedTotAmt) - OpBal, 2)
                                                            If SubGroupisDr = True Then
                                                                .Item("apluscol", AddToRow).Value = "Cr"
                                                            Else
                                                                .Item("apluscol", AddToRow).Value = "Dr"
                                                            End If
                                                        ElseIf Math.Abs(LedTotAmt) < OpBal Then
                                                            .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal - Math.Abs(LedTotAmt), 2)
                                                            If SubGroupisDr = True Then
                                                                .Item("apluscol", AddToRow).Value = "Dr"
                                                            Else
                                                                .Item("apluscol", AddToRow).Value = "Cr"
                                                            End If
                                                        End If
                                                    ElseIf OpDr > 0 Then
                                                        ' Example: OpDr 40 and LedTotAmt -10 give 50 on the
                                                        ' OpDr side.
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr + Math.Abs(LedTotAmt), 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        End If
                                                    Else
                                                        ' With no opening, the size of the negative total is
                                                        ' shown alone.
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(Math.Abs(LedTotAmt), 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        End If
                                                    End If
                                                Else
                                                    ' With a zero total, only the opening is shown,
                                                    ' labelled with its own side.
                                                    If OpDr > 0 Then
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(OpDr, 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        End If
                                                    ElseIf OpBal > 0 Then
                                                        .Item("aledtotcol", AddToRow).Value = FormatNumber(OpBal, 2)
                                                        If SubGroupisDr = True Then
                                                            .Item("apluscol", AddToRow).Value = "Dr"
                                                        Else
                                                            .Item("apluscol", AddToRow).Value = "Cr"
                                                        End If
                                                    End If
                                                End If
                                                ' Yields after each ledger row of this branch as
                                                ' well.
                                                My.Application.DoEvents()
                                            Loop
                                        End If
                                    End If
                                Loop
                            End If
                        End If
                    End With
                    ' Moves past the last subgroup or ledger row of this group, so the next group
                    ' row lands on the next new index.
                    AddToRow = AddToRow + 1
                Loop
            End If
            ' DGVARows counts the rows left visible, and avisiblecol keeps each row's visibility
            ' in a cell.
            DGVARows = 0
            ' The pass covers every row added above: group, subgroup and ledger rows alike.
            With DGVAssets
                For a As Integer = 0 To .RowCount - 1
                    ' Only the cells at column index 1 and 3 decide visibility. Amounts are always
                    ' written as positive numbers, and an unset cell is Nothing, which CDec turns
                    ' into 0. A row without a positive amount in either cell is therefore hidden.
                    If CDec(.Item(1, a).Value) > 0 Or CDec(.Item(3, a).Value) > 0 Then
                        ' Only visible rows are counted, so DGVARows equals the number of rows the
                        ' user sees, not RowCount.
                        .Rows(a).Visible = True
                        DGVARows = DGVARows + 1
                        ' avisiblecol mirrors the visibility as a Boolean stored in the row
                        ' itself.
                        .Item("avisiblecol", a).Value = True
                    Else
                        ' Hidden rows stay in the grid with their indices unchanged, so row
                        ' positions still match the order in which they were added above.
                        .Rows(a).Visible = False
                        .Item("avisiblecol", a).Value = False
                    End If
                Next
            End With
        End Using

        ' Leaves before the DGError block, so normal completion never reaches it. The function
        ' declares no return type and assigns no value, so a caller receives Nothing; its effect
        ' is the filled grid.
        Exit Function
DGError:
        ' Error number 13 is the Visual Basic type-mismatch error. This handler resumes at the
        ' statement after the one that failed for that error, and reports any other error in a
        ' message box with its number and description.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Function
End Class
