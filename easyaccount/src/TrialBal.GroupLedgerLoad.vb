' Fills the trial balance grid from SQL Server in one pass of nested readers and leaves the totals
' in Label1 to Label5, which ExportExcel in this class reads back with CDec. Option Strict Off
' lets reader values and grid cell text be compared and added as numbers without casts, and a
' conversion that fails becomes error 13, which the handler steps past. Each row's amount comes
' from two parts: openings summed or read from LedgerMastYear, and a movement up to ToDate. For
' the Cash on Hand sub-group the movement is read from the contra lines of each voucher; for other
' sub-groups it is summed from TransData directly. The grid must be complete before the totals
' loop and the visibility loop run, because both walk the finished rows.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting
Imports easyaccount.CurBalance
Imports easyaccount.CompSetModule
Imports easyaccount.VoucherModule
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the trial balance grid up to ToDate for CurAcYear and MyCompanyID. It reads
    ''' TrBalGrpType, CSGenDecNos and UseCrDrInEntries along the way. Each sub-group row shows its
    ''' net in ledtotcol, and group and ledger rows fill debitcol or creditcol beneath it. It then
    ''' totals both columns, sets the difference labels and hides rows that hold no amount.
    ''' </summary>
    Private Sub LoadGrpLedData(ByVal ToDate As Date)
        ' The counter is never read back from the grid. It rises by one before each group or
        ' ledger row and by one more after each sub-group's block. With one sub-group holding one
        ' group and two ledgers, the rows land at 0, 1, 2 and 3, and the next sub-group starts at
        ' 4.
        Dim rowcount As Integer = 0
        ' Starts False and is rewritten by the Dr and Cr opening queries of every sub-group, so
        ' group and ledger rows always read the flag of the sub-group above them. It swaps the
        ' debit and credit columns in the placement code below, and for a positive movement it
        ' also swaps the suffix written to ledtotcol.
        Dim IsCash As Boolean = False
        ' The connection string is read from appSettings, not connectionStrings. A missing key
        ' gives Nothing, and Open then fails.
        Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' A single connection carries every query in the method, from the outer sub-group reader
        ' down to the contra-line readers. It is disposed only on the normal exit or in the error
        ' handler.
        Dim MyConnection As SqlClient.SqlConnection
        ' Both command variables are reassigned to new commands many times while readers they
        ' produced are still being read. Replacing the variable does not affect a reader that has
        ' already been returned.
        Dim SqlCmd, SqlCmd1 As SqlClient.SqlCommand
        ' MyDrCrReader receives each one-row sum result in turn. The same variable is reused for
        ' the Dr opening, Cr opening and movement queries.
        Dim MyTransReader, MyDrCrReader As SqlClient.SqlDataReader

        ' Only the object is created here. Nothing reaches the server until Open below, which
        ' already runs under the error handler.
        MyConnection = New SqlClient.SqlConnection(MyConnStr)
        ' From here on, any runtime error jumps to Prob. A type mismatch resumes with the next
        ' statement, so a value that fails to convert skips just that assignment or test, and the
        ' build carries on with whatever the variables already held.
        On Error GoTo Prob
        ' Several readers stay open on MyConnection at the same time: the sub-group reader, the
        ' group and ledger readers, and the transaction readers nested inside them. SqlClient
        ' allows that only when the connection string enables MultipleActiveResultSets. Without
        ' it, the second ExecuteReader call throws.
        MyConnection.Open()
        ' The grid is rebuilt from empty on each call, which is what lets rowcount start at 0.
        DataGridView1.Rows.Clear()
        ' These are the ledger-level openings. Each ledger branch below sets one of the two and
        ' clears the other, so at most one is above zero when placement runs.
        Dim OpBalGrp, OpBalLed As Decimal
        ' Drbalamt and CrBalamt carry the summed openings for the current sub-group or group row.
        ' CurrentBal holds its movement up to ToDate, and TransDrAmt and TransCrAmt hold the
        ' contra totals for one cash ledger. Decimal keeps these sums exact.
        Dim Drbalamt, CrBalamt, CurrentBal, TransDrAmt, TransCrAmt As Decimal
        ' One row per sub-group (GroupID and SubGroup) that has at least one MyCompanyID ledger
        ' with a LedgerMastYear record for CurAcYear, in sortno order. Sub-groups without such a
        ' ledger get no row at all.
        SqlCmd = New SqlClient.SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno ORDER BY grpmast.sortno", MyConnection)
        ' The same year and company values filter every query in this method, so the grid only
        ' ever shows one company's ledgers for one accounting year.
        SqlCmd.Parameters.AddWithValue("@Year", CurAcYear)
        SqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        ' MyReader stays open across the whole outer loop. Every other query in the method runs
        ' while it is still positioned on a sub-group row, which is why later code can keep
        ' reading MyReader("GroupID") and MyReader("subgroup").
        Dim MyReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
        With MyReader
            ' With no qualifying sub-group the loop is skipped and the grid stays empty. Both
            ' totals then stay zero, and the label code below hides Label3, Label4 and Label5.
            If MyReader.HasRows Then
                ' Each pass handles one sub-group: its summary row first, then its group and
                ' ledger rows, unless TrBalGrpType limits the depth.
                Do While MyReader.Read
                    With DataGridView1
                        ' rowcount always holds the index of the row just added. Rows are appended
                        ' one at a time, and rowcount is raised before each child row. Every .Item
                        ' call in this loop relies on that, so adding a row anywhere else in the
                        ' loop would shift all later cells.
                        .Rows.Add()
                        ' Sub-group names go in without padding. Group rows use five leading
                        ' spaces and ledger rows use ten, so the indent in detailscol is the only
                        ' text marker of the level.
                        .Item("detailscol", rowcount).Value = MyReader("subgroup")
                        ' grpidcol keeps the key for this row. It is the same GroupID that is
                        ' passed to every child query in this pass.
                        .Item("grpidcol", rowcount).Value = MyReader("groupid")
                        ' DarkGoldenrod marks sub-group rows, matching the colour given to their
                        ' ledtotcol amount below.
                        .Item("detailscol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                        ' Assigning Nothing to a Decimal sets it to 0, so these lines clear the
                        ' previous sub-group's amounts.
                        CrBalamt = Nothing
                        Drbalamt = Nothing
                        CurrentBal = Nothing
                        ' SUM with no GROUP BY always returns exactly one row, so HasRows is true
                        ' even when no ledger matches. The sum is then NULL, and the IsDBNull test
                        ' turns it into zero. Because this branch always runs, IsCash is set on
                        ' every sub-group pass and then holds for that sub-group's group and
                        ' ledger rows.
                        SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConnection)
                        SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                        SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        ' The GroupID comes from the outer reader's current row, so the sum covers
                        ' only the ledgers under this sub-group's group.
                        SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader("GroupID"))
                        ' CommandBehavior.CloseConnection ties MyConnection to this reader.
                        ' Closing the reader closes the connection, and every later query in this
                        ' method still runs on that same connection.
                        MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        With MyDrCrReader
                            If .HasRows Then
                                ' Moves onto the single aggregate row so that its sum can be read.
                                .Read()
                                ' Only the sub-group named "Cash on Hand" keeps its summed Dr
                                ' openings in Drbalamt. For every other sub-group the Dr sum lands
                                ' in CrBalamt, and below, the Cr sum lands in Drbalamt. For
                                ' example, a non-cash sub-group with Dr openings of 400 and Cr
                                ' openings of 150 ends with CrBalamt = 400 and Drbalamt = 150.
                                If MyReader("subgroup") = "Cash on Hand" Then
                                    IsCash = True
                                    ' Column lookup by name falls back to a case-insensitive
                                    ' match, so "dropbal" finds the DrOpBal alias.
                                    If Not IsDBNull(MyDrCrReader("dropbal")) Then
                                        Drbalamt = MyDrCrReader("dropbal")
                                    Else
                                        Drbalamt = Nothing
                                    End If
                                Else
                                    ' IsCash is set to False here for every other sub-group, so
                                    ' the flag never carries over from an earlier Cash on Hand
                                    ' pass.
                                    IsCash = False
                                    If Not IsDBNull(MyDrCrReader("dropbal")) Then
                                        CrBalamt = MyDrCrReader("dropbal")
                                    Else
                                        CrBalamt = Nothing
                                    End If
                                End If
                            End If
                        End With
                        MyDrCrReader = Nothing
                        ' This is identical to the Dr query apart from the DrCr filter and the
                        ' CrOpBal alias. It fills the other of the two opening variables.
                        SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConnection)
                        SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                        SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader("GroupID"))
                        MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        With MyDrCrReader
                            If .HasRows Then
                                .Read()
                                ' For Cash on Hand the Cr sum stays in CrBalamt, mirroring the Dr
                                ' case above. For other sub-groups it goes to Drbalamt.
                                If MyReader("subgroup") = "Cash on Hand" Then
                                    IsCash = True
                                    ' As with dropbal, the lower-case name finds the CrOpBal alias
                                    ' through the case-insensitive fallback.
                                    If Not IsDBNull(MyDrCrReader("cropbal")) Then
                                        CrBalamt = MyDrCrReader("cropbal")
                                    Else
                                        CrBalamt = Nothing
                                    End If
                                Else
                                    IsCash = False
                                    If Not IsDBNull(MyDrCrReader("cropbal")) Then
                                        Drbalamt = MyDrCrReader("cropbal")
                                    Else
                                        Drbalamt = Nothing
                                    End If
                                End If
                            End If
                        End With
                        MyDrCrReader = Nothing
                        ' Cash on Hand is not summed from its own lines. For every transaction
                        ' line of the group up to ToDate, the other side of the same voucher is
                        ' fetched: same entryrefno and vouchertype, different drcr. Its debits and
                        ' credits are then added up, so the cash movement is read from the contra
                        ' ledgers.
                        If MyReader("subgroup") = "Cash on Hand" Then
                            TransCrAmt = Nothing
                            TransDrAmt = Nothing
                            ' These running sums start at zero once per sub-group. They cover
                            ' every transaction line of the group, across all its ledgers and
                            ' vouchers.
                            Dim CrBalamt1, DrBalamt1 As Decimal
                            DrBalamt1 = 0
                            CrBalamt1 = 0
                            ' SELECT * returns TransData's columns first, then those of LedgerMast
                            ' and GrpMast. A read by name such as TransReader("drcr") takes the
                            ' first column with that name, so where names repeat across the joined
                            ' tables it gets the TransData one.
                            Dim SqlTrans As New SqlClient.SqlCommand("SELECT * FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID", MyConnection)
                            ' This is the same GroupID as the opening sums above, so the openings
                            ' and the movement describe the same set of ledgers.
                            SqlTrans.Parameters.AddWithValue("@GroupID", MyReader("groupid"))
                            ' ToDate is sent as a date value with any time part dropped, so the
                            ' session's date format does not affect how it is read.
                            SqlTrans.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            SqlTrans.Parameters.AddWithValue("@Year", CurAcYear)
                            SqlTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' A second reader opens on MyConnection while MyReader is still open.
                            Dim TransReader As SqlClient.SqlDataReader = SqlTrans.ExecuteReader()
                            If TransReader.HasRows Then
                                ' Each transaction line of the group is matched in turn to the
                                ' other lines of its own voucher.
                                Do While TransReader.Read
                                    ' A new command is built for each transaction line, so each
                                    ' one starts with an empty parameter list.
                                    Dim SqlTrans1 As New SqlClient.SqlCommand
                                    ' A "To" line takes the same query text as a "Dr" line. The
                                    ' contra filter still compares against the line's own drcr
                                    ' value.
                                    If TransReader("drcr") = "Dr" Or TransReader("drcr") = "To" Then
                                        ' The two query texts differ only in column order and
                                        ' sort, and neither changes the sums built below.
                                        SqlTrans1.CommandText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        SqlTrans1.CommandText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If
                                    ' Example: a voucher whose cash line is Dr 1,000 against two
                                    ' Cr lines of 600 and 400 returns those two lines. If they
                                    ' hold their amounts in credit, CrBalamt1 grows by 1,000 and
                                    ' DrBalamt1 is unchanged.
                                    SqlTrans1.Parameters.AddWithValue("@DrCr", TransReader("drcr"))
                                    ' entryrefno and vouchertype together pick the voucher, so
                                    ' contra lines are gathered only from the voucher that holds
                                    ' this transaction line.
                                    SqlTrans1.Parameters.AddWithValue("@EntryRefNo", TransReader("entryrefno"))
                                    SqlTrans1.Parameters.AddWithValue("@VoucherType", TransReader("vouchertype"))
                                    ' These filter TransData's own CompID and year columns, which
                                    ' keeps the contra search inside the same company and year as
                                    ' the line it came from.
                                    SqlTrans1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    SqlTrans1.Parameters.AddWithValue("@Year", CurAcYear)
                                    ' The connection is attached after the parameters are added.
                                    ' It must be set before ExecuteReader, or that call has no
                                    ' connection to run on.
                                    SqlTrans1.Connection = MyConnection
                                    ' This is a third reader on the same connection. It is opened
                                    ' once per transaction line and read to the end in the loop
                                    ' below.
                                    Dim MyDrCrReader1 As SqlClient.SqlDataReader = SqlTrans1.ExecuteReader()
                                    If MyDrCrReader1.HasRows Then
                                        ' Every contra line of every voucher in the group adds to
                                        ' the same two running sums, so the totals cover the whole
                                        ' sub-group rather than one ledger.
                                        Do While MyDrCrReader1.Read
                                            ' Only positive amounts are added; zero and negative
                                            ' debit or credit values are skipped.
                                            If MyDrCrReader1("debit") > 0 Then
                                                DrBalamt1 = DrBalamt1 + MyDrCrReader1("debit")
                                            End If
                                            If MyDrCrReader1("credit") > 0 Then
                                                CrBalamt1 = CrBalamt1 + MyDrCrReader1("credit")
                                            End If
                                        Loop
                                    End If
                                Loop
                                ' Net movement is contra credits minus contra debits. Contra
                                ' credits of 300 and debits of 1,200 give CurrentBal = -900. With
                                ' no transaction lines this is skipped, and CurrentBal stays zero
                                ' from the reset above.
                                CurrentBal = CrBalamt1 - DrBalamt1
                            End If
                        Else
                            ' Because of the GROUP BY, a group with no transactions up to ToDate
                            ' returns no row at all. HasRows is then false, and CurrentBal keeps
                            ' the zero set above rather than reading NULL.
                            SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConnection)
                            ' It uses the same group, date, year and company filters as the cash
                            ' branch. Here, though, the movement comes straight from the group's
                            ' own lines as credit minus debit.
                            SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader("groupid"))
                            SqlCmd1.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                            SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                            MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                            With MyDrCrReader
                                If .HasRows Then
                                    .Read()
                                    ' Unlike the group and ledger levels, there is no IsDBNull
                                    ' test here. A NULL sum fails to convert, Prob resumes at the
                                    ' next statement, and CurrentBal keeps its zero.
                                    CurrentBal = MyDrCrReader("balamt")
                                End If
                            End With
                            MyDrCrReader = Nothing
                        End If
                        ' The sub-group's net goes in ledtotcol, with CurrentBal set against the
                        ' two opening sums. With CurrentBal 500, Drbalamt 200 and CrBalamt 100,
                        ' the cell shows 600 formatted with CSGenDecNos plus " Cr". When both
                        ' sides come out equal, nothing is written and the cell stays empty.
                        If CurrentBal > 0 Then
                            If CurrentBal + DrBalamt > CrBalamt Then
                                ' For Cash on Hand the same figures carry " Dr" instead of " Cr".
                                ' For example, CurrentBal 500, Drbalamt 200 and CrBalamt 100 show
                                ' 600 Dr.
                                .Item("ledtotcol", rowcount).Value = Format((DrBalamt + CurrentBal - CrBalamt), CSGenDecNos) & IIf(IsCash, " Dr", " Cr")
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf CrBalamt > DrBalamt + CurrentBal Then
                                ' Example: CurrentBal 100, Drbalamt 50 and CrBalamt 400 give 250.
                                ' It is suffixed " Dr" for a non-cash sub-group and " Cr" for Cash
                                ' on Hand.
                                .Item("ledtotcol", rowcount).Value = Format((CrBalamt - (CurrentBal + DrBalamt)), CSGenDecNos) & IIf(IsCash, " Cr", " Dr")
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        ElseIf CurrentBal < 0 Then
                            ' A negative movement adds its absolute value to CrBalamt. CurrentBal
                            ' -300, CrBalamt 100 and Drbalamt 50 give 350 with " Dr".
                            If Math.Abs(CurrentBal) + CrBalamt > DrBalamt Then
                                ' The negative and zero branches have no IsCash test, so the
                                ' suffix here is the same for Cash on Hand and every other
                                ' sub-group.
                                .Item("ledtotcol", rowcount).Value = Format(((Math.Abs(CurrentBal) + CrBalamt) - DrBalamt), CSGenDecNos) & " Dr"
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf DrBalamt > CrBalamt + Math.Abs(CurrentBal) Then
                                ' Example: CurrentBal -100, CrBalamt 150 and Drbalamt 500 give 500
                                ' - 250 = 250 with " Cr". Equal sides fail both tests and write
                                ' nothing.
                                .Item("ledtotcol", rowcount).Value = Format((DrBalamt - (Math.Abs(CurrentBal) + CrBalamt)), CSGenDecNos) & " Cr"
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        Else
                            ' With no movement only the two openings are compared. CrBalamt 400
                            ' and Drbalamt 150 give 250 with " Dr".
                            If CrBalamt > DrBalamt Then
                                .Item("ledtotcol", rowcount).Value = Format((CrBalamt - DrBalamt), CSGenDecNos) & " Dr"
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf CrBalamt < DrBalamt Then
                                ' Example: CrBalamt 100 and Drbalamt 300 give 200 with " Cr".
                                ' Equal openings leave the cell empty.
                                .Item("ledtotcol", rowcount).Value = Format((DrBalamt - CrBalamt), CSGenDecNos) & " Cr"
                                .Item("ledtotcol", rowcount).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        End If
                        ' DoEvents lets the form repaint while the grid fills. It also lets user
                        ' events run mid-load, while the grid is half built and the readers are
                        ' still open.
                        My.Application.DoEvents()
                        ' TrBalGrpType "Group" shows only the sub-group rows.
                        If TrBalGrpType <> "Group" Then
                            ' The query filters on the outer row's GroupID and groups by GroupID
                            ' and GroupName. Every row it returns therefore carries that same
                            ' GroupID, one row per distinct GroupName.
                            SqlCmd1 = New SqlClient.SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", MyConnection)
                            ' Both the sub-group and the GroupID come from the outer row. Any
                            ' further rows for the same GroupID would differ only in GroupName.
                            SqlCmd1.Parameters.AddWithValue("@SubGroup", MyReader("SubGroup"))
                            SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader("GroupID"))
                            SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                            SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' MyReader1 is read to the end for this sub-group while MyReader waits
                            ' on the same connection.
                            Dim MyReader1 As SqlClient.SqlDataReader = SqlCmd1.ExecuteReader()
                            With MyReader1
                                If MyReader1.HasRows Then
                                    Do While MyReader1.Read
                                        ' Only a named group gets its own row. A NULL name goes to
                                        ' the ElseIf branch at the end of this If.
                                        If Not IsDBNull(MyReader1("groupname")) Then
                                            With DataGridView1
                                                ' It is raised before Rows.Add, so rowcount equals
                                                ' the new row's index when the cells are written.
                                                rowcount = rowcount + 1
                                                .Rows.Add()
                                                ' Padding of 5 here, against 10 on ledger rows,
                                                ' marks the nesting level in detailscol.
                                                .Item("detailscol", rowcount).Value = CurBalance.Replicate(" ", 5) & MyReader1("groupname")
                                                ' Blue marks group rows. Sub-group rows are
                                                ' goldenrod, and ledger rows get no colour here.
                                                .Item("detailscol", rowcount).Style.ForeColor = Color.Blue
                                                .Item("grpidcol", rowcount).Value = MyReader1("groupid")
                                                ' IsLedgerRow is False on group rows and True on
                                                ' ledger rows; sub-group rows leave it unset.
                                                .Item("IsLedgerRow", rowcount).Value = False
                                                ' Cleared so amounts from the sub-group row or the
                                                ' previous group do not carry into this row.
                                                OpBalLed = Nothing
                                                OpBalGrp = Nothing
                                                TransDrAmt = Nothing
                                                TransCrAmt = Nothing
                                                CurrentBal = Nothing
                                                ' CrBalamt and Drbalamt are not reset for the group
                                                ' row. Both are overwritten by this query and the Cr
                                                ' query below, since each SUM returns one row.
                                                SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConnection)
                                                SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                                                SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader1("GroupID"))
                                                MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                                With MyDrCrReader
                                                    If .HasRows Then
                                                        .Read()
                                                        ' At group level the mapping is the reverse of the
                                                        ' sub-group one above. For Cash on Hand the Dr sum
                                                        ' goes to CrBalamt and the Cr sum to Drbalamt. For
                                                        ' other sub-groups Dr stays in Drbalamt and Cr in
                                                        ' CrBalamt. The test reads the parent sub-group name
                                                        ' from MyReader, not the group row.
                                                        If MyReader("subgroup") = "Cash on Hand" Then
                                                            If Not IsDBNull(MyDrCrReader("dropbal")) Then
                                                                ' Example: a Cash on Hand group with Dr openings of
                                                                ' 1,000 and no Cr openings ends with CrBalamt 1,000
                                                                ' and Drbalamt 0.
                                                                CrBalamt = MyDrCrReader("dropbal")
                                                            Else
                                                                CrBalamt = Nothing
                                                            End If
                                                        Else
                                                            If Not IsDBNull(MyDrCrReader("dropbal")) Then
                                                                Drbalamt = MyDrCrReader("dropbal")
                                                            Else
                                                                Drbalamt = Nothing
                                                            End If
                                                        End If
                                                    End If
                                                End With
                                                MyDrCrReader = Nothing
                                                SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConnection)
                                                SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                                                SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader1("GroupID"))
                                                MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                                With MyDrCrReader
                                                    If .HasRows Then
                                                        .Read()
                                                        ' Cash on Hand sends the Cr sum to Drbalamt, which
                                                        ' completes the swap. Other groups keep it in
                                                        ' CrBalamt.
                                                        If MyReader("subgroup") = "Cash on Hand" Then
                                                            If Not IsDBNull(MyDrCrReader("cropbal")) Then
                                                                Drbalamt = MyDrCrReader("cropbal")
                                                            Else
                                                                Drbalamt = Nothing
                                                            End If
                                                        Else
                                                            If Not IsDBNull(MyDrCrReader("cropbal")) Then
                                                                CrBalamt = MyDrCrReader("cropbal")
                                                            Else
                                                                CrBalamt = Nothing
                                                            End If
                                                        End If
                                                    End If
                                                End With
                                                MyDrCrReader = Nothing
                                                ' This reads the same sub-group name that set
                                                ' IsCash, so the branch taken always agrees with the
                                                ' flag.
                                                If MyReader("subgroup") = "Cash on Hand" Then
                                                    TransDrAmt = Nothing
                                                    TransCrAmt = Nothing
                                                    Dim CrBalamt1, DrBalamt1 As Decimal
                                                    DrBalamt1 = 0
                                                    CrBalamt1 = 0
                                                    ' Same contra-line method as at sub-group level, run
                                                    ' for this group row with its own running sums
                                                    ' starting at zero.
                                                    Dim SqlTrans As New SqlClient.SqlCommand("SELECT * FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID", MyConnection)
                                                    SqlTrans.Parameters.AddWithValue("@GroupID", MyReader1("groupid"))
                                                    SqlTrans.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    SqlTrans.Parameters.AddWithValue("@Year", CurAcYear)
                                                    SqlTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                    ' It opens while MyReader and MyReader1 are both
                                                    ' still open on the connection.
                                                    Dim TransReader As SqlClient.SqlDataReader = SqlTrans.ExecuteReader()
                                                    If TransReader.HasRows Then
                                                        Do While TransReader.Read
                                                            Dim SqlTrans1 As New SqlClient.SqlCommand
                                                            If TransReader("drcr") = "Dr" Or TransReader("drcr") = "To" Then
                                                                SqlTrans1.CommandText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                            Else
                                                                SqlTrans1.CommandText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                            End If
                                                            SqlTrans1.Parameters.AddWithValue("@DrCr", TransReader("drcr"))
                                                            SqlTrans1.Parameters.AddWithValue("@EntryRefNo", TransReader("entryrefno"))
                                                            SqlTrans1.Parameters.AddWithValue("@VoucherType", TransReader("vouchertype"))
                                                            SqlTrans1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                            SqlTrans1.Parameters.AddWithValue("@Year", CurAcYear)
                                                            SqlTrans1.Connection = MyConnection
                                                            Dim MyDrCrReader1 As SqlClient.SqlDataReader = SqlTrans1.ExecuteReader()
                                                            If MyDrCrReader1.HasRows Then
                                                                Do While MyDrCrReader1.Read
                                                                    If MyDrCrReader1("debit") > 0 Then
                                                                        DrBalamt1 = DrBalamt1 + MyDrCrReader1("debit")
                                                                    End If
                                                                    If MyDrCrReader1("credit") > 0 Then
                                                                        CrBalamt1 = CrBalamt1 + MyDrCrReader1("credit")
                                                                    End If
                                                                Loop
                                                            End If
                                                        Loop
                                                        ' Contra credits of 800 and debits of 300 give
                                                        ' CurrentBal = 500 for the group.
                                                        CurrentBal = CrBalamt1 - DrBalamt1
                                                    End If
                                                Else
                                                    ' As at sub-group level, no transactions means no
                                                    ' row. The IsDBNull branch only matters when every
                                                    ' credit and debit in the sum is NULL.
                                                    SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConnection)
                                                    SqlCmd1.Parameters.AddWithValue("@GroupID", MyReader1("groupid"))
                                                    SqlCmd1.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                    SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                                                    SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                    MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                                    With MyDrCrReader
                                                        If .HasRows Then
                                                            .Read()
                                                            ' The IsDBNull test turns a NULL sum into zero
                                                            ' without involving the error handler.
                                                            If Not IsDBNull(MyDrCrReader("balamt")) Then
                                                                CurrentBal = MyDrCrReader("balamt")
                                                            Else
                                                                CurrentBal = Nothing
                                                            End If
                                                        End If
                                                    End With
                                                    MyDrCrReader = Nothing
                                                End If
                                                ' For the group row, a positive movement is added to
                                                ' CrBalamt or offset against Drbalamt, and IsCash
                                                ' sends each result to the opposite column. Non-cash
                                                ' example: CrBalamt 1,000 and CurrentBal 250 give
                                                ' 1,250 in creditcol. CrBalamt 0, Drbalamt 1,000 and
                                                ' CurrentBal 250 give 750 in debitcol.
                                                If CrBalamt > Drbalamt Then
                                                    CrBalamt = CrBalamt - Drbalamt
                                                    Drbalamt = 0
                                                Else
                                                    Drbalamt = Drbalamt - CrBalamt
                                                    CrBalamt = 0
                                                End If
                                                If CurrentBal > 0 Then
                                                    ' Example for Cash on Hand: a netted CrBalamt of 700
                                                    ' and CurrentBal 250 put 950 in debitcol instead of
                                                    ' creditcol.
                                                    If CrBalamt > 0 Then
                                                        If (IsCash) Then
                                                            .Item("debitcol", rowcount).Value = Format((CrBalamt + CurrentBal), CSGenDecNos)
                                                        Else
                                                            .Item("creditcol", rowcount).Value = Format((CrBalamt + CurrentBal), CSGenDecNos)
                                                        End If
                                                    ElseIf Drbalamt > 0 Then
                                                        ' When CurrentBal equals Drbalamt, neither column is
                                                        ' written.
                                                        If CurrentBal > Drbalamt Then
                                                            If (IsCash) Then
                                                                .Item("debitcol", rowcount).Value = Format((CurrentBal - Drbalamt), CSGenDecNos)
                                                            Else
                                                                .Item("creditcol", rowcount).Value = Format((CurrentBal - Drbalamt), CSGenDecNos)
                                                            End If
                                                        ElseIf CurrentBal < Drbalamt Then
                                                            If (IsCash) Then
                                                                .Item("creditcol", rowcount).Value = Format((Drbalamt - CurrentBal), CSGenDecNos)
                                                            Else
                                                                .Item("debitcol", rowcount).Value = Format((Drbalamt - CurrentBal), CSGenDecNos)
                                                            End If
                                                        End If
                                                    Else
                                                        ' Both openings are zero after netting, so the
                                                        ' movement alone is shown. A movement of 250 lands
                                                        ' in creditcol, or in debitcol for Cash on Hand.
                                                        If (IsCash) Then
                                                            .Item("debitcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                        Else
                                                            .Item("creditcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                        End If
                                                    End If
                                                ElseIf CurrentBal < 0 Then
                                                    ' Negative movement, non-cash group: CurrentBal -400
                                                    ' with CrBalamt 1,000 leaves 600 in creditcol. With
                                                    ' CrBalamt 0 and Drbalamt 1,000 it gives 1,400 in
                                                    ' debitcol. When the absolute movement equals
                                                    ' CrBalamt, nothing is written.
                                                    If CrBalamt > 0 Then
                                                        If Math.Abs(CurrentBal) > CrBalamt Then
                                                            If (IsCash) Then
                                                                .Item("creditcol", rowcount).Value = Format((Math.Abs(CurrentBal) - CrBalamt), CSGenDecNos)
                                                            Else
                                                                .Item("debitcol", rowcount).Value = Format((Math.Abs(CurrentBal) - CrBalamt), CSGenDecNos)
                                                            End If
                                                        ElseIf Math.Abs(CurrentBal) < CrBalamt Then
                                                            If (IsCash) Then
                                                                .Item("debitcol", rowcount).Value = Format((CrBalamt - Math.Abs(CurrentBal)), CSGenDecNos)
                                                            Else
                                                                .Item("creditcol", rowcount).Value = Format((CrBalamt - Math.Abs(CurrentBal)), CSGenDecNos)
                                                            End If
                                                        End If
                                                    ElseIf Drbalamt > 0 Then
                                                        ' A debit opening and a negative movement add up.
                                                        ' Drbalamt 700 and CurrentBal -300 give 1,000, in
                                                        ' debitcol, or in creditcol for Cash on Hand.
                                                        If (IsCash) Then
                                                            .Item("creditcol", rowcount).Value = Format((Drbalamt + Math.Abs(CurrentBal)), CSGenDecNos)
                                                        Else
                                                            .Item("debitcol", rowcount).Value = Format((Drbalamt + Math.Abs(CurrentBal)), CSGenDecNos)
                                                        End If
                                                    Else
                                                        ' With no opening left after netting, CurrentBal
                                                        ' -300 puts 300 in debitcol, or in creditcol for
                                                        ' Cash on Hand.
                                                        If (IsCash) Then
                                                            .Item("creditcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                        Else
                                                            .Item("debitcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                        End If
                                                    End If
                                                Else
                                                    ' Zero movement shows the netted opening alone.
                                                    ' Drbalamt 700 goes to debitcol for a non-cash group
                                                    ' and to creditcol for Cash on Hand. When netting
                                                    ' left both at zero, the row gets no amount.
                                                    If Drbalamt > 0 Then
                                                        If (IsCash) Then
                                                            .Item("creditcol", rowcount).Value = Format(Drbalamt, CSGenDecNos)
                                                        Else
                                                            .Item("debitcol", rowcount).Value = Format(Drbalamt, CSGenDecNos)
                                                        End If
                                                    ElseIf CrBalamt > 0 Then
                                                        ' A netted CrBalamt goes to creditcol, or to
                                                        ' debitcol for Cash on Hand.
                                                        If (IsCash) Then
                                                            .Item("debitcol", rowcount).Value = Format(CrBalamt, CSGenDecNos)
                                                        Else
                                                            .Item("creditcol", rowcount).Value = Format(CrBalamt, CSGenDecNos)
                                                        End If
                                                    End If
                                                End If
                                                ' Repaints after each group row, before its ledgers
                                                ' are read.
                                                My.Application.DoEvents()
                                                ' "SubGroup" stops at group rows; ledgers are listed
                                                ' for any other TrBalGrpType.
                                                If TrBalGrpType <> "SubGroup" Then
                                                    ' Grouping by every selected column collapses
                                                    ' identical ledger-year rows into one grid row.
                                                    SqlCmd = New SqlClient.SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConnection)
                                                    ' MyReader's GroupID equals MyReader1's here, since
                                                    ' the group query filtered on it.
                                                    SqlCmd.Parameters.AddWithValue("@GroupID", MyReader("GroupID"))
                                                    ' Year and company match the group query, so a
                                                    ' ledger appears only when it has a LedgerMastYear
                                                    ' record for CurAcYear.
                                                    SqlCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                                    SqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                    ' LedReader joins MyReader and MyReader1 as open
                                                    ' readers on the connection.
                                                    Dim LedReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                                                    With LedReader
                                                        If LedReader.HasRows Then
                                                            Do While LedReader.Read
                                                                rowcount = rowcount + 1
                                                                With DataGridView1
                                                                    .Rows.Add()
                                                                    ' Ten spaces place ledgers one level below the
                                                                    ' five-space group rows.
                                                                    .Item("detailscol", rowcount).Value = CurBalance.Replicate(" ", 10) & LedReader("ledgername")
                                                                    ' Ledger rows carry ledidcol; sub-group and group
                                                                    ' rows carry grpidcol instead.
                                                                    .Item("ledidcol", rowcount).Value = LedReader("ledgerid")
                                                                    .Item("IsLedgerRow", rowcount).Value = True
                                                                    OpBalLed = Nothing
                                                                    OpBalGrp = Nothing
                                                                    CurrentBal = Nothing
                                                                    ' Opening per ledger: for non-cash sub-groups a "Dr"
                                                                    ' opening goes to OpBalGrp and a "Cr" opening to
                                                                    ' OpBalLed. Cash on Hand swaps the two. Any other
                                                                    ' DrCr value leaves both at zero.
                                                                    If Not IsCash Then
                                                                        If LedReader("DrCr") = "Dr" Then
                                                                            ' A NULL opening fails to convert. Prob then resumes
                                                                            ' at the next line, which clears OpBalLed, so the
                                                                            ' ledger is placed from its movement alone.
                                                                            OpBalGrp = LedReader("opbalance")
                                                                            OpBalLed = Nothing
                                                                        ElseIf LedReader("DrCr") = "Cr" Then
                                                                            OpBalGrp = Nothing
                                                                            OpBalLed = LedReader("opbalance")
                                                                        End If
                                                                    Else
                                                                        ' Cash on Hand reverses the mapping: a "Cr" opening
                                                                        ' goes to OpBalGrp and a "Dr" opening goes to
                                                                        ' OpBalLed. The placement code then sends each to
                                                                        ' the mirrored column.
                                                                        If LedReader("DrCr") = "Cr" Then
                                                                            OpBalGrp = LedReader("opbalance")
                                                                            OpBalLed = Nothing
                                                                        ElseIf LedReader("DrCr") = "Dr" Then
                                                                            OpBalGrp = Nothing
                                                                            OpBalLed = LedReader("opbalance")
                                                                        End If
                                                                    End If

                                                                    If IsCash Then
                                                                        ' Reset per ledger so each ledger sums only the
                                                                        ' contra lines of its own vouchers. With no
                                                                        ' transactions the block below is skipped, and
                                                                        ' CurrentBal stays zero.
                                                                        TransDrAmt = Nothing
                                                                        TransCrAmt = Nothing
                                                                        Dim CrBalamt1, DrBalamt1 As Decimal
                                                                        ' This query filters TransData.CompID directly,
                                                                        ' while the group-level query filters
                                                                        ' LedgerMast.CompID through the join.
                                                                        Dim SqlTrans As New SqlClient.SqlCommand("SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                                                        ' It is filtered by this ledger alone, so SELECT *
                                                                        ' returns only TransData's columns and the reads by
                                                                        ' name have one match each.
                                                                        SqlTrans.Parameters.AddWithValue("@LedgerID", LedReader("ledgerid"))
                                                                        SqlTrans.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                                        SqlTrans.Parameters.AddWithValue("@Year", CurAcYear)
                                                                        SqlTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                        ' This is a fourth reader on the connection, open
                                                                        ' while MyReader, MyReader1 and LedReader wait.
                                                                        Dim TransReader As SqlClient.SqlDataReader = SqlTrans.ExecuteReader()
                                                                        If TransReader.HasRows Then
                                                                            Do While TransReader.Read
                                                                                Dim SqlTrans1 As New SqlClient.SqlCommand
                                                                                ' This is the same contra-line lookup as at
                                                                                ' sub-group and group level, summed here per ledger.
                                                                                If TransReader("drcr") = "Dr" Or TransReader("drcr") = "To" Then
                                                                                    SqlTrans1.CommandText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                                Else
                                                                                    SqlTrans1.CommandText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                                End If
                                                                                SqlTrans1.Parameters.AddWithValue("@DrCr", TransReader("drcr"))
                                                                                SqlTrans1.Parameters.AddWithValue("@EntryRefNo", TransReader("entryrefno"))
                                                                                SqlTrans1.Parameters.AddWithValue("@VoucherType", TransReader("vouchertype"))
                                                                                SqlTrans1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                                SqlTrans1.Parameters.AddWithValue("@Year", CurAcYear)
                                                                                SqlTrans1.Connection = MyConnection
                                                                                Dim MyDrCrReader1 As SqlClient.SqlDataReader = SqlTrans1.ExecuteReader()
                                                                                If MyDrCrReader1.HasRows Then
                                                                                    Do While MyDrCrReader1.Read
                                                                                        If MyDrCrReader1("debit") > 0 Then
                                                                                            ' Example: a cash line of Dr 500 whose voucher also
                                                                                            ' holds a Cr line of 500 adds 500 to TransCrAmt.
                                                                                            ' That contra line's debit is zero and is skipped.
                                                                                            TransDrAmt = TransDrAmt + MyDrCrReader1("debit")
                                                                                        End If
                                                                                        If MyDrCrReader1("credit") > 0 Then
                                                                                            TransCrAmt = TransCrAmt + MyDrCrReader1("credit")
                                                                                        End If
                                                                                    Loop
                                                                                End If
                                                                            Loop
                                                                            ' This ledger's movement is its contra credits minus
                                                                            ' its contra debits, for example 700 - 200 = 500.
                                                                            CurrentBal = TransCrAmt - TransDrAmt
                                                                        End If
                                                                    Else
                                                                        ' Without GROUP BY this always returns one row. A
                                                                        ' ledger with no transactions up to ToDate gives
                                                                        ' NULL, which is read as zero below.
                                                                        SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                                                        SqlCmd1.Parameters.AddWithValue("@LedgerID", LedReader("ledgerid"))
                                                                        SqlCmd1.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                                        SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                                                                        SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                        MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                                                        With MyDrCrReader
                                                                            If .HasRows Then
                                                                                .Read()
                                                                                If Not IsDBNull(MyDrCrReader("balamt")) Then
                                                                                    ' A ledger with no lines gives NULL. That takes the
                                                                                    ' Else branch and leaves CurrentBal zero without
                                                                                    ' reaching the error handler.
                                                                                    CurrentBal = MyDrCrReader("balamt")
                                                                                Else
                                                                                    CurrentBal = Nothing
                                                                                End If
                                                                            End If
                                                                        End With
                                                                        MyDrCrReader = Nothing
                                                                    End If
                                                                    ' Ledger placement follows the group rules, with
                                                                    ' OpBalLed in place of CrBalamt and OpBalGrp in
                                                                    ' place of Drbalamt. Non-cash example: a "Cr"
                                                                    ' opening of 1,000 and CurrentBal 250 give 1,250 in
                                                                    ' creditcol. A "Dr" opening of 1,000 with the same
                                                                    ' movement gives 750 in debitcol.
                                                                    If CurrentBal > 0 Then
                                                                        ' Example for Cash on Hand: a "Dr" opening of 1,000
                                                                        ' lands in OpBalLed, and with CurrentBal 250 the row
                                                                        ' shows 1,250 in debitcol.
                                                                        If OpBalLed > 0 Then
                                                                            If IsCash Then
                                                                                .Item("debitcol", rowcount).Value = Format((OpBalLed + CurrentBal), CSGenDecNos)
                                                                            Else
                                                                                .Item("creditcol", rowcount).Value = Format((OpBalLed + CurrentBal), CSGenDecNos)
                                                                            End If
                                                                        ElseIf OpBalGrp > 0 Then
                                                                            ' When CurrentBal equals OpBalGrp, both tests fail
                                                                            ' and the row gets no amount. For example, a
                                                                            ' non-cash "Dr" opening of 500 with a movement of
                                                                            ' 500 writes nothing.
                                                                            If CurrentBal > OpBalGrp Then
                                                                                If IsCash Then
                                                                                    .Item("debitcol", rowcount).Value = Format((CurrentBal - OpBalGrp), CSGenDecNos)
                                                                                Else
                                                                                    .Item("creditcol", rowcount).Value = Format((CurrentBal - OpBalGrp), CSGenDecNos)
                                                                                End If
                                                                            ElseIf CurrentBal < OpBalGrp Then
                                                                                If IsCash Then
                                                                                    .Item("creditcol", rowcount).Value = Format((OpBalGrp - CurrentBal), CSGenDecNos)
                                                                                Else
                                                                                    .Item("debitcol", rowcount).Value = Format((OpBalGrp - CurrentBal), CSGenDecNos)
                                                                                End If
                                                                            End If
                                                                        Else
                                                                            ' With no opening, CurrentBal 300 is shown as is, in
                                                                            ' creditcol, or in debitcol for Cash on Hand.
                                                                            If IsCash Then
                                                                                .Item("debitcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                                            Else
                                                                                .Item("creditcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                                            End If
                                                                        End If
                                                                    ElseIf CurrentBal < 0 Then
                                                                        ' CurrentBal -400 with a non-cash "Cr" opening of
                                                                        ' 1,000 leaves 600 in creditcol. When the amounts
                                                                        ' are equal, nothing is written.
                                                                        If OpBalLed > 0 Then
                                                                            If Math.Abs(CurrentBal) > OpBalLed Then
                                                                                If IsCash Then
                                                                                    .Item("creditcol", rowcount).Value = Format((Math.Abs(CurrentBal) - OpBalLed), CSGenDecNos)
                                                                                Else
                                                                                    .Item("debitcol", rowcount).Value = Format((Math.Abs(CurrentBal) - OpBalLed), CSGenDecNos)
                                                                                End If
                                                                            ElseIf Math.Abs(CurrentBal) < OpBalLed Then
                                                                                If IsCash Then
                                                                                    .Item("debitcol", rowcount).Value = Format((OpBalLed - Math.Abs(CurrentBal)), CSGenDecNos)
                                                                                Else
                                                                                    .Item("creditcol", rowcount).Value = Format((OpBalLed - Math.Abs(CurrentBal)), CSGenDecNos)
                                                                                End If
                                                                            End If
                                                                        ElseIf OpBalGrp > 0 Then
                                                                            ' Example: a non-cash "Dr" opening of 1,000 and
                                                                            ' CurrentBal -400 give 1,400 in debitcol.
                                                                            If IsCash Then
                                                                                .Item("creditcol", rowcount).Value = Format((OpBalGrp + Math.Abs(CurrentBal)), CSGenDecNos)
                                                                            Else
                                                                                .Item("debitcol", rowcount).Value = Format((OpBalGrp + Math.Abs(CurrentBal)), CSGenDecNos)
                                                                            End If
                                                                        Else
                                                                            ' With no opening, CurrentBal -400 shows 400 in
                                                                            ' debitcol, or in creditcol for Cash on Hand.
                                                                            If IsCash Then
                                                                                .Item("creditcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                                            Else
                                                                                .Item("debitcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                                            End If
                                                                        End If
                                                                    Else
                                                                        ' With zero movement, a non-cash "Cr" opening of
                                                                        ' 1,000 shows 1,000 in creditcol. A Cash on Hand
                                                                        ' "Dr" opening, which is held in OpBalLed, shows in
                                                                        ' debitcol.
                                                                        If OpBalLed > 0 Then
                                                                            If IsCash Then
                                                                                .Item("debitcol", rowcount).Value = Format(OpBalLed, CSGenDecNos)
                                                                            Else
                                                                                .Item("creditcol", rowcount).Value = Format(OpBalLed, CSGenDecNos)
                                                                            End If
                                                                        ElseIf OpBalGrp > 0 Then
                                                                            ' An opening held in OpBalGrp shows in debitcol, or
                                                                            ' in creditcol for Cash on Hand. A zero opening
                                                                            ' leaves the row without any amount.
                                                                            If IsCash Then
                                                                                .Item("creditcol", rowcount).Value = Format(OpBalGrp, CSGenDecNos)
                                                                            Else
                                                                                .Item("debitcol", rowcount).Value = Format(OpBalGrp, CSGenDecNos)
                                                                            End If
                                                                        End If
                                                                    End If
                                                                    ' Repaints after each ledger row.
                                                                    My.Application.DoEvents()
                                                                End With
                                                            Loop
                                                        End If
                                                    End With
                                                End If
                                            End With
                                        ElseIf TrBalGrpType <> "SubGroup" Then
                                            ' A group with a NULL name gets no group row. When
                                            ' TrBalGrpType allows ledgers, they are listed
                                            ' straight under the sub-group row.
                                            SqlCmd = New SqlClient.SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConnection)
                                            ' The outer GroupID is used because no group row was
                                            ' added for the NULL name, and MyReader1 is still
                                            ' positioned on that row.
                                            SqlCmd.Parameters.AddWithValue("@GroupID", MyReader("GroupID"))
                                            SqlCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                            SqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            Dim LedReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                                            With LedReader
                                                If LedReader.HasRows Then
                                                    Do While LedReader.Read
                                                        ' rowcount is raised the same way as under a named
                                                        ' group, so these ledgers follow the sub-group row
                                                        ' directly.
                                                        rowcount = rowcount + 1
                                                        With DataGridView1
                                                            .Rows.Add()
                                                            ' Ledgers keep the ten-space indent even without a
                                                            ' group row above them.
                                                            .Item("detailscol", rowcount).Value = CurBalance.Replicate(" ", 10) & LedReader("ledgername")
                                                            .Item("ledidcol", rowcount).Value = LedReader("ledgerid")
                                                            .Item("IsLedgerRow", rowcount).Value = True
                                                            OpBalLed = Nothing
                                                            OpBalGrp = Nothing
                                                            CurrentBal = Nothing
                                                            ' Uses the same opening mapping as the ledgers under
                                                            ' a named group, keyed on IsCash.
                                                            If Not IsCash Then
                                                                If LedReader("DrCr") = "Dr" Then
                                                                    OpBalGrp = LedReader("opbalance")
                                                                    OpBalLed = Nothing
                                                                ElseIf LedReader("DrCr") = "Cr" Then
                                                                    OpBalGrp = Nothing
                                                                    OpBalLed = LedReader("opbalance")
                                                                End If
                                                            Else
                                                                If LedReader("DrCr") = "Cr" Then
                                                                    OpBalGrp = LedReader("opbalance")
                                                                    OpBalLed = Nothing
                                                                ElseIf LedReader("DrCr") = "Dr" Then
                                                                    OpBalGrp = Nothing
                                                                    OpBalLed = LedReader("opbalance")
                                                                End If
                                                            End If
                                                            ' Same contra-line method as the ledger rows under a
                                                            ' group row, reset for each ledger.
                                                            If IsCash Then
                                                                TransDrAmt = Nothing
                                                                TransCrAmt = Nothing
                                                                Dim CrBalamt1, DrBalamt1 As Decimal
                                                                ' Uses the same per-ledger transaction query as
                                                                ' under a named group.
                                                                Dim SqlTrans As New SqlClient.SqlCommand("SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                                                SqlTrans.Parameters.AddWithValue("@LedgerID", LedReader("ledgerid"))
                                                                SqlTrans.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                                SqlTrans.Parameters.AddWithValue("@Year", CurAcYear)
                                                                SqlTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                Dim TransReader As SqlClient.SqlDataReader = SqlTrans.ExecuteReader()
                                                                If TransReader.HasRows Then
                                                                    Do While TransReader.Read
                                                                        Dim SqlTrans1 As New SqlClient.SqlCommand
                                                                        If TransReader("drcr") = "Dr" Or TransReader("drcr") = "To" Then
                                                                            SqlTrans1.CommandText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                        Else
                                                                            SqlTrans1.CommandText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                        End If
                                                                        SqlTrans1.Parameters.AddWithValue("@DrCr", TransReader("drcr"))
                                                                        SqlTrans1.Parameters.AddWithValue("@EntryRefNo", TransReader("entryrefno"))
                                                                        SqlTrans1.Parameters.AddWithValue("@VoucherType", TransReader("vouchertype"))
                                                                        SqlTrans1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                        SqlTrans1.Parameters.AddWithValue("@Year", CurAcYear)
                                                                        SqlTrans1.Connection = MyConnection
                                                                        Dim MyDrCrReader1 As SqlClient.SqlDataReader = SqlTrans1.ExecuteReader()
                                                                        If MyDrCrReader1.HasRows Then
                                                                            Do While MyDrCrReader1.Read
                                                                                If MyDrCrReader1("debit") > 0 Then
                                                                                    TransDrAmt = TransDrAmt + MyDrCrReader1("debit")
                                                                                End If
                                                                                If MyDrCrReader1("credit") > 0 Then
                                                                                    TransCrAmt = TransCrAmt + MyDrCrReader1("credit")
                                                                                End If
                                                                            Loop
                                                                        End If
                                                                    Loop
                                                                    ' With no transaction lines this is skipped, and
                                                                    ' CurrentBal keeps the zero set above.
                                                                    CurrentBal = TransCrAmt - TransDrAmt
                                                                End If
                                                            Else
                                                                ' Uses the same per-ledger sum as under a named
                                                                ' group, including the NULL handling.
                                                                SqlCmd1 = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                                                SqlCmd1.Parameters.AddWithValue("@LedgerID", LedReader("ledgerid"))
                                                                SqlCmd1.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                                SqlCmd1.Parameters.AddWithValue("@Year", CurAcYear)
                                                                SqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                MyDrCrReader = SqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                                                With MyDrCrReader
                                                                    If .HasRows Then
                                                                        .Read()
                                                                        If Not IsDBNull(MyDrCrReader("balamt")) Then
                                                                            CurrentBal = MyDrCrReader("balamt")
                                                                        Else
                                                                            CurrentBal = Nothing
                                                                        End If
                                                                    End If
                                                                End With
                                                                MyDrCrReader = Nothing
                                                            End If
                                                            ' Same placement rules as for ledger rows under a
                                                            ' group row.
                                                            If CurrentBal > 0 Then
                                                                If OpBalLed > 0 Then
                                                                    If IsCash Then
                                                                        .Item("debitcol", rowcount).Value = Format((OpBalLed + CurrentBal), CSGenDecNos)
                                                                    Else
                                                                        .Item("creditcol", rowcount).Value = Format((OpBalLed + CurrentBal), CSGenDecNos)
                                                                    End If
                                                                ElseIf OpBalGrp > 0 Then
                                                                    If CurrentBal > OpBalGrp Then
                                                                        If IsCash Then
                                                                            .Item("debitcol", rowcount).Value = Format((CurrentBal - OpBalGrp), CSGenDecNos)
                                                                        Else
                                                                            .Item("creditcol", rowcount).Value = Format((CurrentBal - OpBalGrp), CSGenDecNos)
                                                                        End If
                                                                    ElseIf CurrentBal < OpBalGrp Then
                                                                        If IsCash Then
                                                                            .Item("creditcol", rowcount).Value = Format((OpBalGrp - CurrentBal), CSGenDecNos)
                                                                        Else
                                                                            .Item("debitcol", rowcount).Value = Format((OpBalGrp - CurrentBal), CSGenDecNos)
                                                                        End If
                                                                    End If
                                                                Else
                                                                    If IsCash Then
                                                                        .Item("debitcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                                    Else
                                                                        .Item("creditcol", rowcount).Value = Format(CurrentBal, CSGenDecNos)
                                                                    End If
                                                                End If
                                                            ElseIf CurrentBal < 0 Then
                                                                If OpBalLed > 0 Then
                                                                    If Math.Abs(CurrentBal) > OpBalLed Then
                                                                        If IsCash Then
                                                                            .Item("creditcol", rowcount).Value = Format((Math.Abs(CurrentBal) - OpBalLed), CSGenDecNos)
                                                                        Else
                                                                            .Item("debitcol", rowcount).Value = Format((Math.Abs(CurrentBal) - OpBalLed), CSGenDecNos)
                                                                        End If
                                                                    ElseIf Math.Abs(CurrentBal) < OpBalLed Then
                                                                        If IsCash Then
                                                                            .Item("debitcol", rowcount).Value = Format((OpBalLed - Math.Abs(CurrentBal)), CSGenDecNos)
                                                                        Else
                                                                            .Item("creditcol", rowcount).Value = Format((OpBalLed - Math.Abs(CurrentBal)), CSGenDecNos)
                                                                        End If
                                                                    End If
                                                                ElseIf OpBalGrp > 0 Then
                                                                    If IsCash Then
                                                                        .Item("creditcol", rowcount).Value = Format((OpBalGrp + Math.Abs(CurrentBal)), CSGenDecNos)
                                                                    Else
                                                                        .Item("debitcol", rowcount).Value = Format((OpBalGrp + Math.Abs(CurrentBal)), CSGenDecNos)
                                                                    End If
                                                                Else
                                                                    If IsCash Then
                                                                        .Item("creditcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                                    Else
                                                                        .Item("debitcol", rowcount).Value = Format(Math.Abs(CurrentBal), CSGenDecNos)
                                                                    End If
                                                                End If
                                                            Else
                                                                If OpBalLed > 0 Then
                                                                    If IsCash Then
                                                                        .Item("debitcol", rowcount).Value = Format(OpBalLed, CSGenDecNos)
                                                                    Else
                                                                        .Item("creditcol", rowcount).Value = Format(OpBalLed, CSGenDecNos)
                                                                    End If
                                                                ElseIf OpBalGrp > 0 Then
                                                                    If IsCash Then
                                                                        .Item("creditcol", rowcount).Value = Format(OpBalGrp, CSGenDecNos)
                                                                    Else
                                                                        .Item("debitcol", rowcount).Value = Format(OpBalGrp, CSGenDecNos)
                                                                    End If
                                                                End If
                                                            End If
                                                        End With
                                                        ' Repaints after each ledger. The call sits after
                                                        ' the With block but still inside the ledger loop.
                                                        My.Application.DoEvents()
                                                    Loop
                                                End If
                                            End With
                                        End If
                                    Loop
                                End If
                            End With
                        End If
                        ' Steps past this sub-group's last row so the next sub-group row lands at
                        ' rowcount.
                        rowcount = rowcount + 1
                    End With
                Loop
            End If
        End With
        ' Sums the debit and credit cells of every row. Sub-group rows fill only ledtotcol, so
        ' they add nothing here.
        Dim GrandDrTot, GrandCrTot As Decimal
        ' Assigning Nothing to a Decimal gives 0, so both totals start from zero.
        GrandDrTot = Nothing
        GrandCrTot = Nothing
        ' Rows were just added and none has been hidden yet, so every row counts toward the
        ' totals.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            ' The cells hold text from Format, so Option Strict Off converts it back to numbers
            ' for the comparison and the addition. An empty cell is not greater than zero and is
            ' skipped.
            If DataGridView1.Item("DebitCol", i).Value > 0 Then
                ' Example: debitcol cells holding 1,250 and 750 give a GrandDrTot of 2,000.
                GrandDrTot = GrandDrTot + DataGridView1.Item("DebitCol", i).Value
            End If
            If DataGridView1.Item("CreditCol", i).Value > 0 Then
                GrandCrTot = GrandCrTot + DataGridView1.Item("CreditCol", i).Value
            End If
        Next
        ' When UseCrDrInEntries is set, the totals and the difference labels trade places: Label2
        ' takes the debit total and Label1 the credit total.
        If UseCrDrInEntries = False Then
            ' GetLabelAlign's return value becomes the label text. ExportExcel reads Label1 to
            ' Label4 back with CDec, so the export depends on that text staying numeric.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, GrandDrTot, True)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, GrandCrTot, True)

            ' Label3 carries the excess when debits lead, Label4 when credits lead, and Label5
            ' shows with either. For example, debits of 10,000 and credits of 9,750 put 250 in
            ' Label3. Equal totals hide all three.
            If GrandDrTot > GrandCrTot Then
                Label3.Visible = True
                Label4.Visible = False
                Label5.Visible = True
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, (GrandDrTot - GrandCrTot), True)
            ElseIf GrandCrTot > GrandDrTot Then
                Label4.Visible = True
                Label3.Visible = False
                Label5.Visible = True
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, (GrandCrTot - GrandDrTot), True)
            Else
                Label3.Visible = False
                Label4.Visible = False
                Label5.Visible = False
            End If
        Else
            ' Label2 takes the debit total here, the reverse of the branch above. ExportExcel
            ' swaps the same labels under UseCrDrInEntries, so the debit total still reaches
            ' column 4 of the sheet.
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, GrandDrTot, True)
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, GrandCrTot, True)
            ' In the swapped layout the excess of debits goes to Label4 and the excess of credits
            ' to Label3.
            If GrandDrTot > GrandCrTot Then
                Label4.Visible = True
                Label3.Visible = False
                Label5.Visible = True
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, (GrandDrTot - GrandCrTot), True)
            ElseIf GrandCrTot > GrandDrTot Then
                Label3.Visible = True
                Label4.Visible = False
                Label5.Visible = True
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, (GrandCrTot - GrandDrTot), True)
            Else
                Label3.Visible = False
                Label4.Visible = False
                Label5.Visible = False
            End If
        End If

        With DataGridView1
            ' Runs after the totals, so hiding rows never changes GrandDrTot or GrandCrTot.
            For i As Integer = 0 To .RowCount - 1
                ' Cells are addressed by position 1 to 4, so this follows the designer's column
                ' order. Cell 2 is compared as text, and an empty cell equals "", so it counts as
                ' blank. A row stays visible when any of the four cells holds an amount.
                If .Rows(i).Cells(1).Value > 0 Or .Rows(i).Cells(2).Value <> "" Or .Rows(i).Cells(3).Value > 0 _
                                 Or .Rows(i).Cells(4).Value > 0 Then
                    .Rows(i).Visible = True
                Else
                    ' Hidden rows stay in the grid. ExportExcel skips any row whose Visible is
                    ' False, so these rows also stay out of the sheet.
                    .Rows(i).Visible = False
                End If
            Next
        End With
        ' Dispose closes MyConnection if it is still open.
        MyConnection.Dispose()
        ' Keeps the normal path from running on into Prob.
        Exit Sub
Prob:
        ' Error 13 is a type mismatch; that case resumes at the statement after the failing one.
        ' Any other error shows its number and text and leaves the sub.
        If Err.Number = 13 Then
            ' Execution returns inside the loops with the connection and readers still open, so
            ' the build goes on to finish the remaining rows.
            Resume Next
        Else
            ' The connection is released before the message box, so it is not held while the user
            ' reads the message.
            MyConnection.Dispose()
            MsgBox(Err.Number & " - " & Err.Description)
            ' The grid keeps whatever rows were added before the error, and the totals and labels
            ' are not updated.
            Exit Sub
        End If

    End Sub

End Class
