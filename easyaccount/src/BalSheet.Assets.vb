' Builds the assets side of a balance sheet in DGVAssets as an indented tree, for one company and
' accounting year, with balances as at a given date. LoadAssetsData walks the asset groups in
' SortNo order over a single connection. For each group it sums the opening balances by side from
' LedgerMastYear and adds the movement up to that date from TransData. The movement is either one
' credit-minus-debit sum or, for the Cash on Hand group, a walk over the counter rows of each
' voucher. TrBalGrpType decides whether subgroup and ledger rows are nested under each group, and
' the same balance variables and the SrNo row index are shared across all levels. A final pass
' hides rows that have no amount and counts the visible ones in DGVARows.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Common
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop
Imports DevExpress.XtraPrinting
Imports System.Text.StringBuilder
Imports System.Security.Permissions
Imports Easyaccount.ModifyTaxForm
Imports Microsoft.Office.Interop.Excel
Imports System.IO.Path


Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

#Region " DataGrid Designs Function "

    ''' <summary>
    ''' Fills DGVAssets for the current company and CurAcYear, with balances as at ToDate. Each
    ''' asset group gets a row, and TrBalGrpType decides whether subgroup and ledger rows follow.
    ''' Each row shows an amount with a Dr/Cr label, and rows without an amount are hidden at the
    ''' end.
    ''' </summary>
    Private Function LoadAssetsData(ByVal ToDate As Date)

        ' Every query below runs on the one connection built from this setting, which is the same
        ' appSettings key the attendance save and delete handlers read.
        Dim CNString As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' SrNo is the row index used by every .Item write. It starts at 0 to match the first row
        ' added after the grid is cleared, goes up by one before each subgroup or ledger row is
        ' added, and goes up once more after each group is finished.
        Dim SrNo As Integer = 0
        ' OpBal and DrOpBal hold the two opening sides of the row being filled. balamt and
        ' LedOpBal hold its net movement up to ToDate, and MyDrBal and MyCrBal hold running sums
        ' of counter debits and credits. Decimal keeps these money sums exact until FormatNumber
        ' rounds them to two places.
        Dim DrCrDifAmt, MyAmount, OpBal, DrOpBal, CrOpBal, LedOpBal, MyDrBal, MyCrBal, balamt As Decimal
        ' DrBal starts False and is assigned for each group before any of that group's ledger rows
        ' read it, so no value carries from one group into the ledgers of the next.
        Dim DrBal As Boolean = False
        ' DrCr holds SQL text, not a side label. It is reassigned to the statement each cash path
        ' needs just before the SqlCommand that runs it is built.
        Dim DrCr As String

        ' Several readers stay open on MyConn at once. The group reader stays open while the
        ' per-group and per-row queries run, so SqlClient accepts the nested ExecuteReader calls
        ' only when the connection string enables MultipleActiveResultSets.
        Using MyConn As New SqlConnection(CNString)
            ' Opened once here. End Using closes and disposes it whether the loop finishes
            ' normally or an exception leaves the block.
            MyConn.Open()
            ' The grid is cleared before SrNo starts at 0, so row indexes and SrNo line up from
            ' the first Add.
            DGVAssets.Rows.Clear()

            ' Joining to LedgerMastYear keeps only groups with at least one ledger set up for
            ' CurAcYear in this company. GROUP BY collapses the per-ledger rows to one per group,
            ' and SortNo sets the display order.
            Dim cmdastgrp As New SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubPrimary='Assets' and (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo ORDER BY GrpMast.SortNo", MyConn)
            ' CurAcYear limits the groups to ledgers set up for the current accounting year. The
            ' same value filters every later query, so every amount on the grid belongs to one
            ' year.
            cmdastgrp.Parameters.AddWithValue("@Year", CurAcYear)
            ' MyCompanyID scopes the groups to the current company through LedgerMast.CompID.
            cmdastgrp.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' drastgrp stays open for the whole outer loop. Every nested command runs while it
            ' sits on the current group row, which is why drastgrp.Item can still be read deep
            ' inside the nested loops.
            Dim drastgrp As SqlDataReader = cmdastgrp.ExecuteReader
            ' With no asset group for this company and year, no row is added. The visibility pass
            ' below then runs over an empty grid and leaves DGVARows at 0.
            If drastgrp.HasRows Then
                ' Each Read moves to the next group in SortNo order, so the group rows appear on
                ' the grid in that order.
                While drastgrp.Read
                    ' This With covers every write for the group and its nested rows, including
                    ' the ledger rows added in the ElseIf branch further down.
                    With DGVAssets
                        ' Rows.Add appends at the end, so SrNo already equals the new row's index
                        ' here; it is 0 for the first group after the clear.
                        .Rows.Add()
                        ' Group names are written with no indent. Subgroup rows get 5 leading
                        ' spaces and ledger rows 10, which is how the tree shows in one column.
                        .Item("AssetsCol", SrNo).Value = drastgrp.Item("subgroup")
                        ' DarkGoldenrod marks the group level, on the name here and on the amount
                        ' further down.
                        .Item("AssetsCol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                        ' Group rows set agroupidcol but never aIsLedgerRowcol or aledgeridcol, so
                        ' those cells stay Nothing on group rows.
                        .Item("agroupidcol", SrNo).Value = drastgrp.Item("groupid")

                        ' The same variables serve the group, subgroup and ledger levels, so each
                        ' level resets them before use. DrBal carries from a group row down to its
                        ' ledger rows.
                        OpBal = 0
                        DrOpBal = 0
                        balamt = 0
                        ' SUM returns one row even when no ledger matches, with a NULL value,
                        ' which the DBNull checks turn into 0.
                        Dim cmdOproped As New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConn)
                        ' Both opening queries take the same three parameters: the year, the
                        ' company and the group.
                        cmdOproped.Parameters.AddWithValue("@Year", CurAcYear)
                        cmdOproped.Parameters.AddWithValue("@CompID", MyCompanyID)
                        ' GroupID comes from the current row of the open group reader, so each
                        ' pass sums only that group's ledgers.
                        cmdOproped.Parameters.AddWithValue("@GroupID", drastgrp.Item("GroupID"))
                        ' The single row returned carries the Dr-side opening total in the column
                        ' aliased DrOpBal. It is read below as dropbal, because lookup by column
                        ' name falls back to a match that ignores case.
                        Dim drOproped As SqlDataReader = cmdOproped.ExecuteReader(CommandBehavior.CloseConnection)
                        With drOproped
                            If .HasRows Then
                                ' Read moves onto that single row before any column is read from
                                ' it.
                                .Read()
                                ' For "Cash on Hand" the Dr opening total goes into DrOpBal and
                                ' the Cr total into OpBal. Every other group gets the reverse: Dr
                                ' into OpBal, Cr into DrOpBal. The Dr/Cr labels below are swapped
                                ' the same way, so both kinds of group end on the right side. For
                                ' example, Dr openings of 5000 and Cr openings of 1000 show 4000
                                ' Dr either way.
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    ' DBNull here means the group has no ledger with a Dr opening
                                    ' for the year, so that side counts as 0.
                                    If Not IsDBNull(.Item("dropbal")) Then
                                        ' For the cash group, Dr openings of 3000 give DrOpBal
                                        ' 3000, which is the side a positive balamt adds to below.
                                        DrOpBal = .Item("dropbal")
                                    Else
                                        DrOpBal = 0
                                    End If
                                Else
                                    If Not IsDBNull(.Item("dropbal")) Then
                                        ' For a non-cash group, Dr openings of 5000 give OpBal
                                        ' 5000, which is the side a negative balamt adds to below.
                                        OpBal = .Item("dropbal")
                                    Else
                                        OpBal = 0
                                    End If
                                End If
                            End If
                        End With
                        ' The variable is cleared so that the same name can hold the reader for
                        ' the Cr-side query next.
                        drOproped = Nothing
                        ' This is the same sum restricted to DrCr = 'Cr' and aliased CrOpBal. A
                        ' ledger whose DrCr is neither 'Dr' nor 'Cr' counts in neither sum.
                        cmdOproped = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConn)
                        cmdOproped.Parameters.AddWithValue("@Year", CurAcYear)
                        cmdOproped.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmdOproped.Parameters.AddWithValue("@GroupID", drastgrp.Item("GroupID"))
                        ' Like the Dr query, this returns one row even when no ledger matches, so
                        ' the DBNull checks below decide the value.
                        drOproped = cmdOproped.ExecuteReader(CommandBehavior.CloseConnection)
                        With drOproped
                            If .HasRows Then
                                .Read()
                                ' The cash test compares the group's SubGroup text with "Cash on
                                ' Hand". Any group that does not match gets the non-cash placement
                                ' of the two opening sides.
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    If Not IsDBNull(.Item("cropbal")) Then
                                        ' For the cash group, Cr openings of 1000 give OpBal 1000.
                                        ' Together with the Dr example above, that is 3000 against
                                        ' 1000 before any movement.
                                        OpBal = .Item("cropbal")
                                    Else
                                        OpBal = 0
                                    End If
                                Else
                                    If Not IsDBNull(.Item("cropbal")) Then
                                        ' For a non-cash group, the Cr openings land in DrOpBal,
                                        ' opposite the Dr openings held in OpBal.
                                        DrOpBal = .Item("cropbal")
                                    Else
                                        DrOpBal = 0
                                    End If
                                End If
                            End If
                        End With
                        ' Both opening sides are now fixed for this group; only balamt changes
                        ' before the amount is written.
                        drOproped = Nothing
                        ' The cash group takes the voucher walk below, and every other group gets
                        ' its movement from one SUM query.
                        If drastgrp.Item("subgroup") = "Cash on Hand" Then
                            ' The accumulators are reset for each group, so cash totals never
                            ' carry over from an earlier group.
                            MyDrBal = 0
                            MyCrBal = 0
                            ' Each transaction row of the group up to ToDate is fetched only so
                            ' that its voucher's other rows can be read. The date limit applies to
                            ' these rows, not to the counter rows fetched for them.
                            DrCr = "SELECT * FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID"
                            ' drGrpMast returns the group's own TransData rows. The join through
                            ' LedgerMast to GrpMast lets LedgerMast.CompID leave out ledgers of
                            ' other companies.
                            Dim cmdGrpMast As New SqlCommand(DrCr, MyConn)
                            cmdGrpMast.Parameters.AddWithValue("@GroupID", drastgrp.Item("groupid"))
                            ' The cutoff is sent as a Date, so SQL Server compares it with
                            ' transdata.date without reading it as text.
                            cmdGrpMast.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            cmdGrpMast.Parameters.AddWithValue("@Year", CurAcYear)
                            cmdGrpMast.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' This reader stays open while a counter query runs for each of its
                            ' rows.
                            Dim drGrpMast As SqlDataReader = cmdGrpMast.ExecuteReader
                            If drGrpMast.HasRows Then
                                ' Each row read here is one posting to a ledger of the cash group.
                                ' Its drcr, EntryRefNo and VoucherType decide which counter rows
                                ' are fetched.
                                While drGrpMast.Read
                                    ' "Dr" and "To" rows pick the query ordered by credit, and
                                    ' every other value picks the one ordered by debit. Both
                                    ' return the same debit and credit columns, and the sums below
                                    ' do not depend on row order.
                                    If drGrpMast("drcr") = "Dr" Or drGrpMast("drcr") = "To" Then
                                        ' The counter entries are the rows of the same voucher
                                        ' (same EntryRefNo and VoucherType) whose drcr differs
                                        ' from this row's. For a cash row, their credits count
                                        ' toward the Dr side of the cash group and their debits
                                        ' toward the Cr side.
                                        DrCr = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        ' A posting whose drcr is, for example, "Cr" fetches the
                                        ' rows of its voucher whose drcr is anything other than
                                        ' "Cr".
                                        DrCr = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If
                                    ' A new command is built for each posting, so the parameters
                                    ' below always belong to the current drGrpMast row.
                                    Dim cmdAstDrCr As New SqlCommand(DrCr, MyConn)
                                    ' Worked example: a voucher has a cash row marked "Dr" with
                                    ' debit 1000 and a sales row marked "Cr" with credit 1000.
                                    ' Only the sales row comes back here, adding 1000 to MyCrBal
                                    ' and so +1000 to balamt, which is shown on the Dr side.
                                    cmdAstDrCr.Parameters.AddWithValue("@DrCr", drGrpMast("drcr"))
                                    ' EntryRefNo and VoucherType together identify the voucher, so
                                    ' a row from a voucher of another type that shares the same
                                    ' reference number is not mixed in.
                                    cmdAstDrCr.Parameters.AddWithValue("@EntryRefNo", drGrpMast("entryrefno"))
                                    cmdAstDrCr.Parameters.AddWithValue("@VoucherType", drGrpMast("vouchertype"))
                                    ' @VoucherType2 reads the same reader column as @VoucherType,
                                    ' because column lookup falls back to ignoring case. Both
                                    ' conditions in the SQL therefore test the same value.
                                    cmdAstDrCr.Parameters.AddWithValue("@VoucherType2", drGrpMast("VoucherType"))
                                    ' The counter rows are filtered by TransData's own CompID and
                                    ' year but not by date. A voucher counts in full as soon as
                                    ' one of its cash rows falls on or before ToDate.
                                    cmdAstDrCr.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    cmdAstDrCr.Parameters.AddWithValue("@Year", CurAcYear)
                                    Dim drAstDrCr As SqlDataReader = cmdAstDrCr.ExecuteReader
                                    If drAstDrCr.HasRows Then
                                        While drAstDrCr.Read
                                            ' Only positive amounts are added, so a zero or
                                            ' negative debit or credit contributes nothing.
                                            If drAstDrCr("debit") > 0 Then
                                                ' Only values above zero are added. A row carrying
                                                ' debit 0 and credit 700 adds 700 to MyCrBal and
                                                ' nothing to MyDrBal.
                                                MyDrBal = MyDrBal + drAstDrCr.Item("debit")
                                            End If
                                            If drAstDrCr("credit") > 0 Then
                                                MyCrBal = MyCrBal + drAstDrCr.Item("credit")
                                            End If
                                        End While
                                    End If
                                    ' Closing here keeps at most one counter reader open at a time
                                    ' on the shared connection before drGrpMast moves to its next
                                    ' row.
                                    drAstDrCr.Close()
                                End While
                                ' Only reached when the group has transactions. Without any,
                                ' balamt keeps the zero set above and only the openings are shown.
                                ' For example, a cash row marked Cr whose voucher has one other
                                ' row with debit 500 gives MyDrBal 500 and balamt -500.
                                balamt = MyCrBal - MyDrBal
                            End If
                            ' Closed after the loop, whether or not any posting came back.
                            drGrpMast.Close()
                        Else
                            ' The GROUP BY makes this return no row when the group has no
                            ' transactions up to ToDate, so balamt stays at the zero set above.
                            cmdOproped = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConn)
                            ' GroupID again comes from the open group row.
                            cmdOproped.Parameters.AddWithValue("@GroupID", drastgrp.Item("groupid"))
                            ' The comparison is <=, so postings dated exactly on ToDate are
                            ' counted.
                            cmdOproped.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            cmdOproped.Parameters.AddWithValue("@Year", CurAcYear)
                            cmdOproped.Parameters.AddWithValue("@CompID", MyCompanyID)
                            drOproped = cmdOproped.ExecuteReader(CommandBehavior.CloseConnection)
                            With drOproped
                                If .HasRows Then
                                    .Read()
                                    ' For example, postings with credits of 800 and debits of 2000
                                    ' give balamt -1200, a net debit.
                                    balamt = .Item("balamt")
                                End If
                            End With
                            drOproped = Nothing
                        End If
                        ' A positive balamt adds to the DrOpBal side, and the absolute value of a
                        ' negative one adds to the OpBal side. The larger side wins and the
                        ' difference is shown. For example, a non-cash group with Dr openings of
                        ' 5000 and a net credit minus debit of -1200 shows 6200 Dr; with +300 it
                        ' shows 4700 Dr. Equal sides write nothing.
                        DrBal = (drastgrp.Item("subgroup") = "Cash on Hand")
                        ' Cash example: DrOpBal 2000, OpBal 500 and balamt 300 give 2300 against
                        ' 500, so 1800 is shown as Dr.
                        If balamt > 0 Then
                            If balamt + DrOpBal > OpBal Then
                                .Item("aamountcol", SrNo).Value = FormatNumber((DrOpBal + balamt) - OpBal, 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    ' DrBal is set for every group before this: it is
                                    ' True for "Cash on Hand" and False for any other group. It
                                    ' then chooses the query path and the Dr/Cr labels for this
                                    ' group's ledger rows.
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = True
                                Else
                                    ' A non-cash group keeps its Cr openings in DrOpBal, so an
                                    ' excess on that side is labelled Cr. For example, Cr openings
                                    ' of 1000, no Dr openings and balamt 400 show 1400 Cr.
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = False
                                End If
                                ' Only aamountcol and agrpPlusCol are written on a group row; a
                                ' group row never gets aledtotcol or apluscol.
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf OpBal > DrOpBal + balamt Then
                                ' Reached when a positive movement does not cover the opposite
                                ' opening side. Cash example: OpBal 2000, DrOpBal 0 and balamt 500
                                ' show 1500 Cr.
                                .Item("aamountcol", SrNo).Value = FormatNumber(OpBal - (balamt + DrOpBal), 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = True
                                Else
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = False
                                End If
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        ElseIf balamt < 0 Then
                            ' A negative movement adds to the OpBal side. Cash example: OpBal 200,
                            ' DrOpBal 100 and balamt -500 give 700 against 100, so 600 is shown as
                            ' Cr.
                            If Math.Abs(balamt) + OpBal > DrOpBal Then
                                .Item("aamountcol", SrNo).Value = FormatNumber((Math.Abs(balamt) + OpBal) - DrOpBal, 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = True
                                Else
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = False
                                End If
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf DrOpBal > OpBal + Math.Abs(balamt) Then
                                ' Non-cash example: Cr openings of 3000 in DrOpBal, OpBal 0 and
                                ' balamt -500 give 3000 against 500, so 2500 is shown as Cr.
                                .Item("aamountcol", SrNo).Value = FormatNumber(DrOpBal - (Math.Abs(balamt) + OpBal), 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = True
                                Else
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = False
                                End If
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        Else
                            ' With balamt exactly 0, only the two opening sides are compared.
                            If OpBal > DrOpBal Then
                                ' Non-cash example: Dr openings of 900 in OpBal and none on the Cr
                                ' side show 900 Dr.
                                .Item("aamountcol", SrNo).Value = FormatNumber(OpBal - DrOpBal, 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = True
                                Else
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = False
                                End If
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf OpBal < DrOpBal Then
                                ' Cash example: DrOpBal 750 and OpBal 0 show 750 Dr.
                                .Item("aamountcol", SrNo).Value = FormatNumber(DrOpBal - OpBal, 2)
                                If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                    .Item("agrpPlusCol", SrNo).Value = "Dr"
                                    DrBal = True
                                Else
                                    .Item("agrpPlusCol", SrNo).Value = "Cr"
                                    DrBal = False
                                End If
                                .Item("aamountcol", SrNo).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        End If
                        ' DoEvents lets the form repaint and handle input between rows, so other
                        ' event handlers can run while the grid is only partly filled.
                        My.Application.DoEvents()

                        ' A TrBalGrpType of "Group" stops at group rows, "SubGroup" adds the
                        ' subgroup row, and any other value also adds ledger rows.
                        If TrBalGrpType <> "Group" Then
                            ' GroupID and SubGroup both come from the current group row, so this
                            ' returns only rows for that group's own GroupID, each carrying its
                            ' GroupName.
                            Dim cmdastgrswise As New SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", MyConn)
                            ' SubGroup and GroupID both come from the current group row.
                            cmdastgrswise.Parameters.AddWithValue("@SubGroup", drastgrp.Item("SubGroup"))
                            cmdastgrswise.Parameters.AddWithValue("@GroupID", drastgrp.Item("GroupID"))
                            cmdastgrswise.Parameters.AddWithValue("@Year", CurAcYear)
                            cmdastgrswise.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' This is a second reader opened while drastgrp is still open. The
                            ' ledger reader below adds a third.
                            Dim drastgrpwise As SqlDataReader = cmdastgrswise.ExecuteReader
                            If drastgrpwise.HasRows Then
                                ' The query returns one row for each distinct GroupName stored for
                                ' this GroupID, so each such row adds its own subgroup row and
                                ' ledger block.
                                While drastgrpwise.Read
                                    ' A row with no GroupName gets no subgroup row. The ElseIf
                                    ' below lists its ledgers directly under the group row
                                    ' instead.
                                    If Not IsDBNull(drastgrpwise.Item("groupname")) Then
                                        ' This inner With targets the same DGVAssets as the outer
                                        ' one.
                                        With DGVAssets
                                            ' SrNo goes up before Rows.Add, so it equals the index
                                            ' of the row about to be added.
                                            SrNo = SrNo + 1
                                            .Rows.Add()
                                            ' Subgroup rows use a repeat count of 5 and ledger
                                            ' rows 10. Apart from colour and aIsLedgerRowcol, this
                                            ' is what separates the levels in AssetsCol.
                                            .Item("AssetsCol", SrNo).Value = CurBalance.Replicate(" ", 5) & drastgrpwise.Item("groupname")
                                            ' Blue marks the subgroup level, on the name here and
                                            ' on its total further down.
                                            .Item("AssetsCol", SrNo).Style.ForeColor = Color.Blue
                                            .Item("agroupidcol", SrNo).Value = drastgrpwise.Item("groupid")
                                            ' Stored as the text "False" or "True", not as a
                                            ' Boolean.
                                            .Item("aIsLedgerRowcol", SrNo).Value = "False"

                                            ' The group row is already written, so its opening and
                                            ' movement values can be overwritten here without
                                            ' changing it.
                                            DrOpBal = 0
                                            OpBal = 0
                                            balamt = 0
                                            ' Because this GroupID equals the group row's, these
                                            ' sums come out the same as the ones taken for the
                                            ' group row.
                                            Dim cmdOprodes As New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConn)
                                            cmdOprodes.Parameters.AddWithValue("@Year", CurAcYear)
                                            cmdOprodes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            cmdOprodes.Parameters.AddWithValue("@GroupID", drastgrpwise.Item("GroupID"))
                                            Dim droprodes As SqlDataReader = cmdOprodes.ExecuteReader(CommandBehavior.CloseConnection)
                                            With droprodes
                                                If .HasRows Then
                                                    .Read()
                                                    ' Side placement still keys on the outer group's
                                                    ' name, so a subgroup under the cash group follows
                                                    ' the cash rule.
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(.Item("dropbal")) Then
                                                            DrOpBal = .Item("dropbal")
                                                        Else
                                                            DrOpBal = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(.Item("dropbal")) Then
                                                            OpBal = .Item("dropbal")
                                                        Else
                                                            OpBal = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            droprodes = Nothing
                                            cmdOprodes = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConn)
                                            cmdOprodes.Parameters.AddWithValue("@Year", CurAcYear)
                                            cmdOprodes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            cmdOprodes.Parameters.AddWithValue("@GroupID", drastgrpwise.Item("GroupID"))
                                            droprodes = cmdOprodes.ExecuteReader(CommandBehavior.CloseConnection)
                                            With droprodes
                                                If .HasRows Then
                                                    .Read()
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(.Item("cropbal")) Then
                                                            OpBal = .Item("cropbal")
                                                        Else
                                                            OpBal = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(.Item("cropbal")) Then
                                                            DrOpBal = .Item("cropbal")
                                                        Else
                                                            DrOpBal = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            droprodes = Nothing
                                            ' The choice of path also keys on the outer group,
                                            ' matching the side placement above.
                                            If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                MyCrBal = 0
                                                MyDrBal = 0
                                                ' This is the same postings query as for the group
                                                ' row, with the join written in the other order;
                                                ' inner joins return the same rows either way.
                                                DrCr = "SELECT * FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID"
                                                Dim cmdGrpMast As New SqlCommand(DrCr, MyConn)
                                                cmdGrpMast.Parameters.AddWithValue("@GroupID", drastgrpwise.Item("groupid"))
                                                cmdGrpMast.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                cmdGrpMast.Parameters.AddWithValue("@Year", CurAcYear)
                                                cmdGrpMast.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                Dim drGrpMast As SqlDataReader = cmdGrpMast.ExecuteReader
                                                If drGrpMast.HasRows Then
                                                    While drGrpMast.Read
                                                        If drGrpMast("drcr") = "Dr" Or drGrpMast("drcr") = "To" Then
                                                            DrCr = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                        Else
                                                            DrCr = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                        End If
                                                        Dim cmdAstDrCr As New SqlCommand(DrCr, MyConn)
                                                        cmdAstDrCr.Parameters.AddWithValue("@DrCr", drGrpMast("drcr"))
                                                        cmdAstDrCr.Parameters.AddWithValue("@EntryRefNo", drGrpMast("entryrefno"))
                                                        cmdAstDrCr.Parameters.AddWithValue("@VoucherType", drGrpMast("vouchertype"))
                                                        cmdAstDrCr.Parameters.AddWithValue("@VoucherType2", drGrpMast("VoucherType"))
                                                        cmdAstDrCr.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                        cmdAstDrCr.Parameters.AddWithValue("@Year", CurAcYear)
                                                        Dim drAstDrCr As SqlDataReader = cmdAstDrCr.ExecuteReader
                                                        If drAstDrCr.HasRows Then
                                                            While drAstDrCr.Read
                                                                If drAstDrCr("debit") > 0 Then
                                                                    MyCrBal = MyCrBal + drAstDrCr.Item("debit")
                                                                End If
                                                                If drAstDrCr("credit") > 0 Then
                                                                    MyDrBal = MyDrBal + drAstDrCr.Item("credit")
                                                                End If
                                                            End While
                                                        End If
                                                        drAstDrCr.Close()
                                                    End While
                                                    ' MyDrBal and MyCrBal are filled the other way round
                                                    ' here compared with the group row. balamt still
                                                    ' comes out as counter credits minus counter debits.
                                                    balamt = MyDrBal - MyCrBal
                                                End If
                                                ' Closed after the counter loop, as at group level.
                                                drGrpMast.Close()
                                            Else
                                                ' This SUM has a GROUP BY, so a group with no
                                                ' postings up to ToDate returns no row and balamt
                                                ' keeps the 0 set above.
                                                cmdOprodes = New SqlCommand("SELECT SUM(TransData.Credit - TransData.Debit) AS BALAMT FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConn)
                                                cmdOprodes.Parameters.AddWithValue("@GroupID", drastgrpwise.Item("groupid"))
                                                cmdOprodes.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                cmdOprodes.Parameters.AddWithValue("@Year", CurAcYear)
                                                cmdOprodes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                droprodes = cmdOprodes.ExecuteReader(CommandBehavior.CloseConnection)
                                                With droprodes
                                                    If .HasRows Then
                                                        .Read()
                                                        If Not IsDBNull(.Item("balamt")) Then
                                                            balamt = .Item("balamt")
                                                        Else
                                                            balamt = 0
                                                        End If
                                                    End If
                                                End With
                                                droprodes = Nothing
                                            End If
                                            ' The subgroup total follows the group row's side
                                            ' rules but writes to aledtotcol and apluscol, and
                                            ' leaves DrBal unchanged. Non-cash example: Cr
                                            ' openings of 600 in DrOpBal, OpBal 0 and balamt 200
                                            ' show 800 Cr.
                                            If balamt > 0 Then
                                                If balamt + DrOpBal > OpBal Then
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal + balamt - OpBal, 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                ElseIf OpBal > balamt + DrOpBal Then
                                                    ' Cash example: OpBal 1000 from Cr openings, DrOpBal
                                                    ' 0 and balamt 400 show 600 Cr.
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(OpBal - (balamt + DrOpBal), 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                End If
                                            ElseIf balamt < 0 Then
                                                ' A negative movement adds to OpBal here too.
                                                ' Non-cash example: no openings and balamt -350 show
                                                ' 350 Dr.
                                                If Math.Abs(balamt) + OpBal > DrOpBal Then
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber((Math.Abs(balamt) + OpBal) - DrOpBal, 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                ElseIf DrOpBal > Math.Abs(balamt) + OpBal Then
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal - (Math.Abs(balamt) + OpBal), 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                End If
                                            Else
                                                ' With no movement, the openings alone decide, and
                                                ' equal sides leave the subgroup row with no total.
                                                If OpBal > DrOpBal Then
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(OpBal - DrOpBal, 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                ElseIf OpBal < DrOpBal Then
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal - OpBal, 2)
                                                    If drastgrp.Item("subgroup") = "Cash on Hand" Then
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    End If
                                                    .Item("aledtotcol", SrNo).Style.ForeColor = Color.Blue
                                                End If
                                            End If
                                            My.Application.DoEvents()
                                            ' A TrBalGrpType of "SubGroup" stops after the
                                            ' subgroup row. "Group" never reaches this point
                                            ' because of the outer test.
                                            If TrBalGrpType <> "SubGroup" Then
                                                ' Looked up by the group row's GroupID, which equals
                                                ' this subgroup row's GroupID. Each row gives one
                                                ' ledger's opening balance and side for CurAcYear.
                                                Dim cmdastgrsdes As New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConn)
                                                cmdastgrsdes.Parameters.AddWithValue("@GroupID", drastgrp.Item("GroupID"))
                                                cmdastgrsdes.Parameters.AddWithValue("@Year", CurAcYear)
                                                cmdastgrsdes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                Dim drastgrsdes As SqlDataReader = cmdastgrsdes.ExecuteReader
                                                If drastgrsdes.HasRows Then
                                                    ' Each ledger adds one row below the subgroup row.
                                                    ' The query has no ORDER BY, so the ledgers appear
                                                    ' in whatever order the database returns them.
                                                    While drastgrsdes.Read
                                                        SrNo = SrNo + 1
                                                        .Rows.Add()
                                                        .Item("AssetsCol", SrNo).Value = CurBalance.Replicate(" ", 10) & drastgrsdes.Item("ledgername")
                                                        ' aledgeridcol carries the ledger's ID and is set
                                                        ' only on ledger rows.
                                                        .Item("aledgeridcol", SrNo).Value = drastgrsdes.Item("ledgerid")
                                                        .Item("aIsLedgerRowcol", SrNo).Value = "True"
                                                        ' LedOpBal is reset because the cash path below
                                                        ' assigns it only when the ledger has postings.
                                                        DrOpBal = 0
                                                        OpBal = 0
                                                        LedOpBal = 0
                                                        ' At ledger level the roles are the other way round
                                                        ' from the group rows. OpBal holds the opening on
                                                        ' the side that a positive LedOpBal adds to: Dr for
                                                        ' cash ledgers, Cr otherwise. DrOpBal holds the
                                                        ' opposite side. A DrCr value other than "Dr" or
                                                        ' "Cr" leaves both at zero.
                                                        If DrBal Then
                                                            ' Cash example: a Cr opening of 400 lands in
                                                            ' DrOpBal, which is the side a negative movement
                                                            ' adds to.
                                                            If drastgrsdes.Item("DrCr") = "Cr" Then
                                                                DrOpBal = drastgrsdes.Item("opbalance")
                                                                OpBal = 0
                                                            ElseIf drastgrsdes.Item("DrCr") = "Dr" Then
                                                                DrOpBal = 0
                                                                ' Cash example: a Dr opening of 1000 lands in OpBal
                                                                ' and is shown as 1000 Dr when no movement follows.
                                                                OpBal = drastgrsdes.Item("opbalance")
                                                            End If
                                                        Else
                                                            If drastgrsdes.Item("DrCr") = "Dr" Then
                                                                ' Non-cash: a Dr opening goes into DrOpBal, which is
                                                                ' labelled Dr below.
                                                                DrOpBal = drastgrsdes.Item("opbalance")
                                                                OpBal = 0
                                                            ElseIf drastgrsdes.Item("DrCr") = "Cr" Then
                                                                DrOpBal = 0
                                                                ' Non-cash: a Cr opening goes into OpBal, which is
                                                                ' labelled Cr below.
                                                                OpBal = drastgrsdes.Item("opbalance")
                                                            End If
                                                        End If

                                                        ' Cash ledgers walk the counter entries of each
                                                        ' voucher; other ledgers sum credit minus debit of
                                                        ' their own rows.
                                                        If DrBal Then
                                                            ' The accumulators restart for each ledger.
                                                            MyCrBal = 0
                                                            MyDrBal = 0
                                                            ' Unlike the group-level query, this one filters on
                                                            ' the ledger itself and on TransData.CompID, with no
                                                            ' join to LedgerMast.
                                                            DrCr = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"
                                                            Dim cmdGrpMast As New SqlCommand(DrCr, MyConn)
                                                            cmdGrpMast.Parameters.AddWithValue("@LedgerID", drastgrsdes.Item("ledgerid"))
                                                            cmdGrpMast.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                            cmdGrpMast.Parameters.AddWithValue("@Year", CurAcYear)
                                                            cmdGrpMast.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                            ' Opened while the ledger, subgroup and group
                                                            ' readers are all still open.
                                                            Dim drGrpMast As SqlDataReader = cmdGrpMast.ExecuteReader
                                                            If drGrpMast.HasRows Then
                                                                While drGrpMast.Read
                                                                    If drGrpMast("drcr") = "Dr" Or drGrpMast("drcr") = "To" Then
                                                                        DrCr = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                    Else
                                                                        DrCr = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                    End If
                                                                    Dim cmdAstDrCr As New SqlCommand(DrCr, MyConn)
                                                                    ' The drcr exclusion works as on the group row: a
                                                                    ' cash posting marked "Dr" fetches the rows of its
                                                                    ' voucher whose drcr is not "Dr".
                                                                    cmdAstDrCr.Parameters.AddWithValue("@DrCr", drGrpMast("drcr"))
                                                                    cmdAstDrCr.Parameters.AddWithValue("@EntryRefNo", drGrpMast("entryrefno"))
                                                                    cmdAstDrCr.Parameters.AddWithValue("@VoucherType", drGrpMast("vouchertype"))
                                                                    cmdAstDrCr.Parameters.AddWithValue("@VoucherType2", drGrpMast("VoucherType"))
                                                                    cmdAstDrCr.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                    cmdAstDrCr.Parameters.AddWithValue("@Year", CurAcYear)
                                                                    Dim drAstDrCr As SqlDataReader = cmdAstDrCr.ExecuteReader
                                                                    If drAstDrCr.HasRows Then
                                                                        While drAstDrCr.Read
                                                                            If drAstDrCr("debit") > 0 Then
                                                                                ' Counter debits go into MyCrBal and counter credits
                                                                                ' into MyDrBal, the same swap as on the subgroup
                                                                                ' row.
                                                                                MyCrBal = MyCrBal + drAstDrCr.Item("debit")
                                                                            End If
                                                                            If drAstDrCr("credit") > 0 Then
                                                                                MyDrBal = MyDrBal + drAstDrCr.Item("credit")
                                                                            End If
                                                                        End While
                                                                    End If
                                                                    drAstDrCr.Close()
                                                                End While
                                                                ' LedOpBal is counter credits minus counter debits,
                                                                ' the same measure as balamt on the cash group row.
                                                                LedOpBal = MyDrBal - MyCrBal
                                                            End If
                                                            drGrpMast.Close()
                                                        Else
                                                            ' Without a GROUP BY, SUM always returns one row,
                                                            ' holding NULL when the ledger has no transactions
                                                            ' up to ToDate. The DBNull check below turns that
                                                            ' into 0.
                                                            cmdOprodes = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConn)
                                                            cmdOprodes.Parameters.AddWithValue("@LedgerID", drastgrsdes.Item("ledgerid"))
                                                            cmdOprodes.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                            cmdOprodes.Parameters.AddWithValue("@Year", CurAcYear)
                                                            cmdOprodes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                            droprodes = cmdOprodes.ExecuteReader(CommandBehavior.CloseConnection)
                                                            With droprodes
                                                                If .HasRows Then
                                                                    .Read()
                                                                    If Not IsDBNull(.Item("balamt")) Then
                                                                        ' For example, credits of 1500 and debits of 4000
                                                                        ' give LedOpBal -2500, a net debit.
                                                                        LedOpBal = .Item("balamt")
                                                                    Else
                                                                        LedOpBal = 0
                                                                    End If
                                                                End If
                                                            End With
                                                            droprodes = Nothing
                                                        End If

                                                        ' For example, a non-cash ledger with a Cr opening
                                                        ' of 2000 in OpBal and a net movement of -2500 shows
                                                        ' 500 Dr. An opening of 2000 against an opposite
                                                        ' movement of 2000 writes nothing.
                                                        If LedOpBal > 0 Then
                                                            ' When movement and opening are on the same side,
                                                            ' they add. Cash example: a Dr opening of 1000 in
                                                            ' OpBal and LedOpBal 400 show 1400 Dr.
                                                            If OpBal > 0 Then
                                                                .Item("aledtotcol", SrNo).Value = FormatNumber(OpBal + LedOpBal, 2)
                                                                If DrBal Then
                                                                    .Item("apluscol", SrNo).Value = "Dr"
                                                                Else
                                                                    .Item("apluscol", SrNo).Value = "Cr"
                                                                End If
                                                            ElseIf DrOpBal > 0 Then
                                                                If LedOpBal > DrOpBal Then
                                                                    ' Opposite sides net off: LedOpBal 500 against
                                                                    ' DrOpBal 300 shows 200 on the movement's side.
                                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(LedOpBal - DrOpBal, 2)
                                                                    If DrBal Then
                                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                                    Else
                                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                                    End If
                                                                ElseIf LedOpBal < DrOpBal Then
                                                                    ' LedOpBal 300 against DrOpBal 500 shows 200 on the
                                                                    ' opening's side. Equal values write nothing.
                                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal - LedOpBal, 2)
                                                                    If DrBal Then
                                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                                    Else
                                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                                    End If
                                                                End If
                                                            Else
                                                                ' With no opening at all, the movement alone is
                                                                ' shown, on the side that a positive value stands
                                                                ' for.
                                                                .Item("aledtotcol", SrNo).Value = FormatNumber(LedOpBal, 2)
                                                                If DrBal Then
                                                                    .Item("apluscol", SrNo).Value = "Dr"
                                                                Else
                                                                    .Item("apluscol", SrNo).Value = "Cr"
                                                                End If
                                                            End If
                                                        ElseIf LedOpBal < 0 Then
                                                            If OpBal > 0 Then
                                                                If Math.Abs(LedOpBal) > OpBal Then
                                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(Math.Abs(LedOpBal) - OpBal, 2)
                                                                    If DrBal Then
                                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                                    Else
                                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                                    End If
                                                                ElseIf Math.Abs(LedOpBal) < OpBal Then
                                                                    ' The reverse of the traced example: LedOpBal -800
                                                                    ' against OpBal 2000 shows 1200 on the opening's
                                                                    ' side.
                                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(OpBal - Math.Abs(LedOpBal), 2)
                                                                    If DrBal Then
                                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                                    Else
                                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                                    End If
                                                                End If
                                                            ElseIf DrOpBal > 0 Then
                                                                ' An opening and a negative movement on the same
                                                                ' side add. Non-cash example: a Dr opening of 700 in
                                                                ' DrOpBal and LedOpBal -300 show 1000 Dr.
                                                                .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal + Math.Abs(LedOpBal), 2)
                                                                If DrBal Then
                                                                    .Item("apluscol", SrNo).Value = "Cr"
                                                                Else
                                                                    .Item("apluscol", SrNo).Value = "Dr"
                                                                End If
                                                            Else
                                                                ' With no opening, the absolute movement is shown on
                                                                ' the side that a negative value stands for.
                                                                .Item("aledtotcol", SrNo).Value = FormatNumber(Math.Abs(LedOpBal), 2)
                                                                If DrBal Then
                                                                    .Item("apluscol", SrNo).Value = "Cr"
                                                                Else
                                                                    .Item("apluscol", SrNo).Value = "Dr"
                                                                End If
                                                            End If
                                                        ElseIf DrOpBal > 0 Then
                                                            ' With no movement up to ToDate, only the opening is
                                                            ' shown, labelled by the side it was stored in.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(DrOpBal, 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            End If
                                                        ElseIf OpBal > 0 Then
                                                            ' With no movement, an OpBal opening is labelled Dr
                                                            ' for cash and Cr otherwise. A ledger with no
                                                            ' opening and no movement gets no amount.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(OpBal, 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            End If
                                                        End If
                                                        My.Application.DoEvents()
                                                    End While
                                                End If
                                            End If
                                        End With
                                    ElseIf TrBalGrpType <> "SubGroup" Then
                                        ' Ledgers placed directly under the group row still write
                                        ' into DGVAssets through the outer With.
                                        Dim cmdastgrsdes As New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConn)
                                        cmdastgrsdes.Parameters.AddWithValue("@GroupID", drastgrp.Item("GroupID"))
                                        cmdastgrsdes.Parameters.AddWithValue("@Year", CurAcYear)
                                        cmdastgrsdes.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        Dim drastgrsdes As SqlDataReader = cmdastgrsdes.ExecuteReader
                                        If drastgrsdes.HasRows Then
                                            ' Each ledger row here follows the group row directly,
                                            ' with no subgroup row between them.
                                            While drastgrsdes.Read
                                                SrNo = SrNo + 1
                                                .Rows.Add()
                                                .Item("AssetsCol", SrNo).Value = CurBalance.Replicate(" ", 10) & drastgrsdes.Item("ledgername")
                                                .Item("aledgeridcol", SrNo).Value = drastgrsdes.Item("ledgerid")
                                                .Item("aIsLedgerRowcol", SrNo).Value = "True"
                                                ' balamt is reset for each ledger because the cash
                                                ' path assigns it only when the ledger has postings.
                                                MyDrBal = 0
                                                MyCrBal = 0
                                                balamt = 0
                                                ' In this branch MyCrBal holds the opening on the
                                                ' side that a positive balamt adds to, and MyDrBal
                                                ' the opposite side. This matches OpBal and DrOpBal
                                                ' in the ledger rows under a subgroup.
                                                If DrBal Then
                                                    ' Cash example: a Cr opening of 400 lands in
                                                    ' MyDrBal, which is the side a negative movement
                                                    ' adds to.
                                                    If drastgrsdes.Item("DrCr") = "Cr" Then
                                                        MyDrBal = drastgrsdes.Item("opbalance")
                                                        MyCrBal = 0
                                                    ElseIf drastgrsdes.Item("DrCr") = "Dr" Then
                                                        MyDrBal = 0
                                                        ' Cash example: a Dr opening of 1000 lands in
                                                        ' MyCrBal and shows as Dr.
                                                        MyCrBal = drastgrsdes.Item("opbalance")
                                                    End If
                                                Else
                                                    If drastgrsdes.Item("DrCr") = "Dr" Then
                                                        ' Non-cash: a Dr opening goes into MyDrBal, which is
                                                        ' labelled Dr below.
                                                        MyDrBal = drastgrsdes.Item("opbalance")
                                                        MyCrBal = 0
                                                    ElseIf drastgrsdes.Item("DrCr") = "Cr" Then
                                                        MyDrBal = 0
                                                        ' Non-cash: a Cr opening goes into MyCrBal, which is
                                                        ' labelled Cr below.
                                                        MyCrBal = drastgrsdes.Item("opbalance")
                                                    End If
                                                End If
                                                ' DrOpBal and OpBal are reused here as debit and
                                                ' credit accumulators. The openings for this ledger
                                                ' sit in MyDrBal and MyCrBal.
                                                If DrBal Then
                                                    ' Overwriting these does not touch the group row,
                                                    ' whose amount was written before this loop began.
                                                    DrOpBal = 0
                                                    OpBal = 0
                                                    DrCr = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"
                                                    Dim cmdGrpMast As New SqlCommand(DrCr, MyConn)
                                                    cmdGrpMast.Parameters.AddWithValue("@LedgerID", drastgrsdes.Item("ledgerid"))
                                                    cmdGrpMast.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    cmdGrpMast.Parameters.AddWithValue("@Year", CurAcYear)
                                                    cmdGrpMast.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                    Dim drGrpMast As SqlDataReader = cmdGrpMast.ExecuteReader
                                                    If drGrpMast.HasRows Then
                                                        While drGrpMast.Read
                                                            If drGrpMast("drcr") = "Dr" Or drGrpMast("drcr") = "To" Then
                                                                DrCr = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                            Else
                                                                DrCr = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                            End If
                                                            Dim cmdAstDrCr As New SqlCommand(DrCr, MyConn)
                                                            cmdAstDrCr.Parameters.AddWithValue("@DrCr", drGrpMast("drcr"))
                                                            cmdAstDrCr.Parameters.AddWithValue("@EntryRefNo", drGrpMast("entryrefno"))
                                                            cmdAstDrCr.Parameters.AddWithValue("@VoucherType", drGrpMast("vouchertype"))
                                                            cmdAstDrCr.Parameters.AddWithValue("@VoucherType2", drGrpMast("VoucherType"))
                                                            cmdAstDrCr.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                            cmdAstDrCr.Parameters.AddWithValue("@Year", CurAcYear)
                                                            Dim drAstDrCr As SqlDataReader = cmdAstDrCr.ExecuteReader
                                                            If drAstDrCr.HasRows Then
                                                                While drAstDrCr.Read
                                                                    If drAstDrCr("debit") > 0 Then
                                                                        ' Counter debits collect in DrOpBal and counter
                                                                        ' credits in OpBal.
                                                                        DrOpBal = DrOpBal + drAstDrCr.Item("debit")
                                                                    End If
                                                                    If drAstDrCr("credit") > 0 Then
                                                                        OpBal = OpBal + drAstDrCr.Item("credit")
                                                                    End If
                                                                End While
                                                            End If
                                                            drAstDrCr.Close()
                                                        End While
                                                        ' balamt is counter credits minus counter debits, as
                                                        ' in the other cash paths.
                                                        balamt = OpBal - DrOpBal
                                                    End If
                                                    drGrpMast.Close()
                                                Else
                                                    ' Without a GROUP BY, this SUM returns one row even
                                                    ' for a ledger with no postings, so the DBNull check
                                                    ' below gives 0.
                                                    cmdOproped = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConn)
                                                    cmdOproped.Parameters.AddWithValue("@LedgerID", drastgrsdes.Item("ledgerid"))
                                                    cmdOproped.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    cmdOproped.Parameters.AddWithValue("@Year", CurAcYear)
                                                    cmdOproped.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                    drOproped = cmdOproped.ExecuteReader(CommandBehavior.CloseConnection)
                                                    With drOproped
                                                        If .HasRows Then
                                                            .Read()
                                                            If Not IsDBNull(.Item("balamt")) Then
                                                                ' For example, credits of 300 and debits of 100 give
                                                                ' balamt 200, a net credit.
                                                                balamt = .Item("balamt")
                                                            Else
                                                                balamt = 0
                                                            End If
                                                        End If
                                                    End With
                                                    drOproped = Nothing
                                                End If

                                                If balamt > 0 Then
                                                    ' Same-side case: a non-cash Cr opening of 500 in
                                                    ' MyCrBal and balamt 200 show 700 Cr.
                                                    If MyCrBal > 0 Then
                                                        .Item("aledtotcol", SrNo).Value = FormatNumber(MyCrBal + balamt, 2)
                                                        If DrBal Then
                                                            .Item("apluscol", SrNo).Value = "Dr"
                                                        Else
                                                            .Item("apluscol", SrNo).Value = "Cr"
                                                        End If
                                                    ElseIf MyDrBal > 0 Then
                                                        If balamt > MyDrBal Then
                                                            ' Opposite sides net off: balamt 900 against MyDrBal
                                                            ' 400 shows 500 on the movement's side. Equal values
                                                            ' write nothing.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(balamt - MyDrBal, 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            End If
                                                        ElseIf balamt < MyDrBal Then
                                                            ' balamt 400 against MyDrBal 900 shows 500 on the
                                                            ' opening's side.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(MyDrBal - balamt, 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            End If
                                                        End If
                                                    Else
                                                        .Item("aledtotcol", SrNo).Value = FormatNumber(balamt, 2)
                                                        If DrBal Then
                                                            .Item("apluscol", SrNo).Value = "Dr"
                                                        Else
                                                            .Item("apluscol", SrNo).Value = "Cr"
                                                        End If
                                                    End If
                                                ElseIf balamt < 0 Then
                                                    If MyCrBal > 0 Then
                                                        If Math.Abs(balamt) > MyCrBal Then
                                                            ' Non-cash example: a Cr opening of 300 in MyCrBal
                                                            ' and balamt -1000 show 700 Dr.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(Math.Abs(balamt) - MyCrBal, 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            End If
                                                        ElseIf Math.Abs(balamt) < MyCrBal Then
                                                            ' balamt -100 against MyCrBal 300 shows 200 on the
                                                            ' opening's side.
                                                            .Item("aledtotcol", SrNo).Value = FormatNumber(MyCrBal - Math.Abs(balamt), 2)
                                                            If DrBal Then
                                                                .Item("apluscol", SrNo).Value = "Dr"
                                                            Else
                                                                .Item("apluscol", SrNo).Value = "Cr"
                                                            End If
                                                        End If
                                                    ElseIf MyDrBal > 0 Then
                                                        ' Same-side case: a non-cash Dr opening of 250 in
                                                        ' MyDrBal and balamt -50 show 300 Dr.
                                                        .Item("aledtotcol", SrNo).Value = FormatNumber(MyDrBal + Math.Abs(balamt), 2)
                                                        If DrBal Then
                                                            .Item("apluscol", SrNo).Value = "Cr"
                                                        Else
                                                            .Item("apluscol", SrNo).Value = "Dr"
                                                        End If
                                                    Else
                                                        .Item("aledtotcol", SrNo).Value = FormatNumber(Math.Abs(balamt), 2)
                                                        If DrBal Then
                                                            .Item("apluscol", SrNo).Value = "Cr"
                                                        Else
                                                            .Item("apluscol", SrNo).Value = "Dr"
                                                        End If
                                                    End If
                                                ElseIf MyDrBal > 0 Then
                                                    ' With no movement, MyDrBal is shown as Cr for cash
                                                    ' and as Dr otherwise.
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(MyDrBal, 2)
                                                    If DrBal Then
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    End If
                                                ElseIf MyCrBal > 0 Then
                                                    ' MyCrBal is shown as Dr for cash and as Cr
                                                    ' otherwise. A ledger with neither an opening nor a
                                                    ' movement gets no amount.
                                                    .Item("aledtotcol", SrNo).Value = FormatNumber(MyCrBal, 2)
                                                    If DrBal Then
                                                        .Item("apluscol", SrNo).Value = "Dr"
                                                    Else
                                                        .Item("apluscol", SrNo).Value = "Cr"
                                                    End If
                                                End If
                                                My.Application.DoEvents()

                                            End While
                                        End If
                                    End If
                                End While
                            End If
                        End If
                        ' SrNo must always equal the index of the last added row. This step moves
                        ' it onto the row that the next group's Rows.Add will create. Any Rows.Add
                        ' without a matching increment shifts every later .Item write onto the
                        ' wrong row.
                        SrNo = SrNo + 1
                    End With
                End While
            End If

            ' DGVARows ends as the number of visible rows.
            DGVARows = 0
            ' This runs only after every group has been added, so each row is judged on its final
            ' values.
            With DGVAssets
                ' RowCount here counts every row added above, including the ones about to be
                ' hidden.
                For irow As Integer = 0 To .RowCount - 1
                    ' Cells are read by index 1 and 3. A cell that was never written holds
                    ' Nothing, which CDec reads as 0. Written amounts are FormatNumber strings,
                    ' always positive, parsed back under the same current culture that formatted
                    ' them.
                    If CDec(.Item(1, irow).Value) > 0 Or CDec(.Item(3, irow).Value) > 0 Then
                        .Rows(irow).Visible = True
                        ' DGVARows counts only the rows that stay shown.
                        DGVARows = DGVARows + 1
                        ' Keeps the visibility in the row as a Boolean next to Rows(irow).Visible.
                        .Item("avisiblecol", irow).Value = True
                    Else
                        ' Hidden rows stay in the grid with all their values; only their display
                        ' is turned off.
                        .Rows(irow).Visible = False
                        .Item("avisiblecol", irow).Value = False
                    End If
                Next
            End With
        End Using
        ' The function has no declared type, so it returns Object, and the result is always
        ' Nothing. Its output is the filled DGVAssets and DGVARows.
        Return Nothing

        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Function

#End Region

End Class
