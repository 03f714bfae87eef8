' Fills the DGVLiabilities grid with a liabilities tree for the company in MyCompanyID and the
' year in CurAcYear, read over one SQL Server connection. Each liabilities sub-group row gets its
' net Dr/Cr balance. TrBalGrpType decides whether group rows and ledger rows are nested under it,
' each level placed deeper by a longer prefix. Queries for the group and ledger levels run while
' the outer sub-group reader is still open, so they all share the connection in turn. When the
' tree is built, a final pass hides rows whose amount columns are not positive and counts the
' visible rows in DGVLRows.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Configuration


Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. Row positions are tracked by hand in lrowint,
    ''' so every Rows.Add must be paired with one lrowint step in the same order.
    ''' </summary>
    Private Function LoadSpeedLiabilitiesData(ByVal ToDate As Date)

        ' Index of the row most recently added, or about to be added, at sub-group level. Group
        ' and ledger rows bump it before adding, and the end of each sub-group pass bumps it once
        ' more so the next sub-group lands on a fresh row.
        Dim lrowint As Integer = 0

        Dim connetionString As String

        ' Reads the connection string from the application settings key MyConnectionString; the
        ' same connection serves every query below.
        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The group and ledger readers are opened while cldr2, and at times cldrgrp, is still
        ' open. This connection therefore has to allow multiple active result sets, or the nested
        ' ExecuteReader calls fail.
        Using cnnSel As SqlConnection = New SqlConnection(connetionString)

            cnnSel.Open()

            ' Clearing first lets lrowint start at 0 and match the index of the first added row.
            DGVLiabilities.Rows.Clear()

            'trying to get a drcr saperate total

            Dim drstatus As SqlDataReader
            Dim drstatusdr As SqlDataReader
            Dim drstatuscr As SqlDataReader
            Dim SqlSelStatus As String
            Dim Sqlcmd As SqlCommand
            Dim cldamt As Decimal
            Dim drcrcmd As SqlCommand
            Dim clcramt As Decimal

            ' The ledger-suffixed totals hold the Dr/Cr sums for a group row and are kept apart
            ' from cldamt and clcramt, which belong to the sub-group row.
            Dim drstatusledger As SqlDataReader
            Dim drstatusdrl As SqlDataReader
            Dim drstatuscrl As SqlDataReader
            Dim SqlSelStatusledger As String
            Dim cldamtledger As Decimal
            Dim drcrcmdledger As SqlCommand
            Dim drcrcmdledgerdl As SqlCommand
            Dim drcrcmdledgercl As SqlCommand
            Dim clcramtledger As Decimal
            Dim clcramtledgercr As Decimal
            Dim clcramtledgerdr As Decimal

            '-------------------

            Dim SqlSel As String
            Dim Sqlcmd2 As SqlCommand
            Dim cldr2 As SqlDataReader

            ' One row per GroupID under the Liabilities sub-primary. The inner joins keep only
            ' groups with at least one ledger that has a LedgerMastYear record for this year and
            ' company. GROUP BY collapses the ledger-level duplicates, and SortNo fixes the
            ' display order.
            SqlSel = "SELECT GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubPrimary='Liabilities' and (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo ORDER BY GrpMast.SortNo"

            Sqlcmd2 = New SqlCommand(SqlSel, cnnSel)
            ' A Nothing year is sent as an empty string, so the parameter always carries a value;
            ' the same pattern repeats on every command below.
            Sqlcmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Sqlcmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
            cldr2 = Sqlcmd2.ExecuteReader

            If cldr2.HasRows Then
                While cldr2.Read
                    With DGVLiabilities

                        '-------------------------------------------------------------------------
                        'here fetching data for liabilities Sub Group
                        '-------------------------------------------------------------------------
                        .Rows.Add()
                        ' Sub-group heading row: the name is shown in DarkGoldenrod and the
                        ' GroupID is stored in a hidden column.
                        .Item("LiabilitiesCol", lrowint).Value = cldr2("subgroup")
                        .Item("LiabilitiesCol", lrowint).Style.ForeColor = Color.DarkGoldenrod
                        .Item("lgroupidcol", lrowint).Value = cldr2("groupid")

                        'for finding drcr summery of the Group---------------------------
                        cldamt = 0
                        ' Both sums are reset for each sub-group so a group with no matching
                        ' ledgers shows nothing instead of the previous group's totals.
                        clcramt = 0
                        Dim calctotamt As Decimal = 0


                        ' Sums the current balances of this GroupID's ledgers whose current side
                        ' is Dr. SUM always yields one row, and it is NULL when no ledger matches.
                        SqlSelStatus = "SELECT SUM(LedgerMastYear.CurBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.CurDrCr = 'Dr')"
                        Sqlcmd = New SqlCommand(SqlSelStatus, cnnSel)
                        Sqlcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Sqlcmd.Parameters.AddWithValue("@GroupID", cldr2("GroupID"))
                        drstatus = Sqlcmd.ExecuteReader()
                        ' drstatusdr is only another name for the same reader, so closing it below
                        ' closes drstatus as well.
                        drstatusdr = drstatus
                        If drstatusdr.HasRows Then
                            drstatusdr.Read()
                            ' A NULL sum means no Dr ledgers, which counts as 0.
                            If IsDBNull(drstatusdr("dropbal")) = False Then
                                cldamt = drstatusdr("dropbal")
                            Else
                                cldamt = 0
                            End If
                        End If
                        ' The reader is closed before the next command reuses drstatus.
                        drstatusdr.Close()
                        drstatusdr = Nothing

                        ' Same as the Dr query above but for ledgers currently on the Cr side.
                        SqlSelStatus = "SELECT SUM(LedgerMastYear.CurBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.CurDrCr = 'Cr')"
                        Sqlcmd = New SqlCommand(SqlSelStatus, cnnSel)
                        Sqlcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Sqlcmd.Parameters.AddWithValue("@GroupID", cldr2("GroupID"))
                        drstatus = Sqlcmd.ExecuteReader()
                        drstatuscr = drstatus
                        If drstatuscr.HasRows Then
                            drstatuscr.Read()
                            If IsDBNull(drstatuscr("cropbal")) = False Then
                                clcramt = drstatuscr("cropbal")
                            Else
                                clcramt = 0
                            End If
                        End If
                        drstatuscr.Close()
                        drstatuscr = Nothing

                        ' Nets the two sides and labels the result with the larger side. For
                        ' example, Dr 1,500 and Cr 4,000 give 2,500.00 Cr. Equal sums fall through
                        ' both branches and leave the amount cells empty.
                        If clcramt > cldamt Then

                            calctotamt = clcramt - cldamt

                            .Item("lamountcol", lrowint).Value = FormatNumber(calctotamt, 2)
                            .Item("LgrpPlusCol", lrowint).Value = "Cr"
                            .Item("lamountcol", lrowint).Style.ForeColor = Color.DarkGoldenrod

                        ElseIf cldamt > clcramt Then

                            calctotamt = cldamt - clcramt

                            .Item("lamountcol", lrowint).Value = FormatNumber(calctotamt, 2)
                            .Item("LgrpPlusCol", lrowint).Value = "Dr"
                            .Item("lamountcol", lrowint).Style.ForeColor = Color.DarkGoldenrod

                        End If
                        ' Lets the form repaint and handle input while the grid fills. Any event
                        ' handler that runs here sees a partly built grid.
                        My.Application.DoEvents()

                        '-------------------------------------------------------------------------
                        'here fetching data for liabilities groups
                        '-------------------------------------------------------------------------
                        If TrBalGrpType <> "Group" Then

                            ' TrBalGrpType "Group" shows sub-group rows only, "SubGroup" adds
                            ' group rows, and any other value adds ledger rows as well.
                            Dim SqlSelgrp As String
                            Dim Sqlcmdgrp As SqlCommand
                            Dim cldrgrp As SqlDataReader

                            ' Filtered to the same GroupID as the current sub-group row, so this
                            ' yields that group's name. GROUP BY again removes the duplicates from
                            ' the ledger joins.
                            SqlSelgrp = "SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName"

                            Sqlcmdgrp = New SqlCommand(SqlSelgrp, cnnSel)
                            Sqlcmdgrp.Parameters.AddWithValue("@SubGroup", cldr2("SubGroup"))
                            Sqlcmdgrp.Parameters.AddWithValue("@GroupID", cldr2("GroupID"))
                            Sqlcmdgrp.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            Sqlcmdgrp.Parameters.AddWithValue("@CompID", MyCompanyID)
                            cldrgrp = Sqlcmdgrp.ExecuteReader

                            If cldrgrp.HasRows Then
                                While cldrgrp.Read
                                    ' A group with a name gets its own heading row; a NULL name
                                    ' skips the heading and goes to the ElseIf branch below.
                                    If IsDBNull(cldrgrp("groupname")) = False Then

                                        With DGVLiabilities
                                            ' Advances to the next free row before adding, keeping
                                            ' lrowint equal to the new row's index.
                                            lrowint = lrowint + 1

                                            '-------------------------------------------------------------------------
                                            'here fetching data for liabilities Group
                                            '-------------------------------------------------------------------------

                                            .Rows.Add()
                                            ' Group rows use the CurBalance.Replicate prefix with
                                            ' a count of 5 and ledger rows use a count of 10, so
                                            ' the level shows by how far the text is pushed in.
                                            .Item("LiabilitiesCol", lrowint).Value = CurBalance.Replicate(" ", 5) & cldrgrp("groupname")
                                            .Item("LiabilitiesCol", lrowint).Style.ForeColor = Color.Blue
                                            .Item("lgroupidcol", lrowint).Value = cldrgrp("groupid")
                                            ' The string "False" marks a heading row; ledger rows
                                            ' get "True" below.
                                            .Item("LIsLedgerRowcol", lrowint).Value = "False"

                                            'for finding drcr summery of the Group---------------------------
                                            clcramtledger = 0
                                            ' Group-level sums are reset so values from the
                                            ' previous group row do not carry over.
                                            cldamtledger = 0
                                            clcramtledgercr = 0
                                            clcramtledgerdr = 0
                                            Dim calctotamtledger As Decimal = 0

                                            ' The same Dr/Cr sums as for the sub-group, but the
                                            ' net is written to lledtotcol and lpluscol instead of
                                            ' lamountcol and LgrpPlusCol.
                                            SqlSelStatusledger = "SELECT SUM(LedgerMastYear.CurBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.CurDrCr = 'Dr')"
                                            drcrcmdledger = New SqlCommand(SqlSelStatusledger, cnnSel)
                                            drcrcmdledger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            drcrcmdledger.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            drcrcmdledger.Parameters.AddWithValue("@GroupID", cldrgrp("GroupID"))
                                            drstatusledger = drcrcmdledger.ExecuteReader()
                                            drstatusdrl = drstatusledger
                                            If drstatusdrl.HasRows Then
                                                drstatusdrl.Read()
                                                If IsDBNull(drstatusdrl("dropbal")) = False Then
                                                    cldamtledger = drstatusdrl("dropbal")
                                                Else
                                                    cldamtledger = 0
                                                End If
                                            End If
                                            drstatusdrl.Close()
                                            drstatusdrl = Nothing

                                            SqlSelStatusledger = "SELECT SUM(LedgerMastYear.CurBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.CurDrCr = 'Cr')"
                                            Sqlcmd = New SqlCommand(SqlSelStatusledger, cnnSel)
                                            Sqlcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            Sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            Sqlcmd.Parameters.AddWithValue("@GroupID", cldrgrp("GroupID"))
                                            drstatus = Sqlcmd.ExecuteReader()
                                            drstatuscrl = drstatus
                                            If drstatuscrl.HasRows Then
                                                drstatuscrl.Read()
                                                If IsDBNull(drstatuscrl("cropbal")) = False Then
                                                    clcramtledger = drstatuscrl("cropbal")
                                                Else
                                                    clcramtledger = 0
                                                End If
                                            End If
                                            drstatuscrl.Close()
                                            drstatuscrl = Nothing


                                            ' Nets as for the sub-group row. If the Cr sum is 800
                                            ' and the Dr sum is 300, the row shows 500.00 Cr;
                                            ' equal sums leave it blank.
                                            If clcramtledger > cldamtledger Then

                                                calctotamtledger = clcramtledger - cldamtledger

                                                .Item("lledtotcol", lrowint).Value = FormatNumber(calctotamtledger, 2)
                                                .Item("lpluscol", lrowint).Value = "Cr"
                                                .Item("lledtotcol", lrowint).Style.ForeColor = Color.Blue

                                            ElseIf cldamtledger > clcramtledger Then

                                                calctotamtledger = cldamtledger - clcramtledger

                                                .Item("lledtotcol", lrowint).Value = FormatNumber(calctotamtledger, 2)
                                                .Item("lpluscol", lrowint).Value = "Dr"
                                                .Item("lledtotcol", lrowint).Style.ForeColor = Color.Blue

                                            End If
                                            My.Application.DoEvents()

                                            '-------------------------------------------------------------------------
                                            'here fetching data for ledger
                                            '-------------------------------------------------------------------------

                                            If TrBalGrpType <> "SubGroup" Then

                                                Dim SqlSelLedger As String
                                                Dim SqlCmdLedger As SqlCommand
                                                Dim drLedger As SqlDataReader

                                                ' Lists each ledger of the group with its year
                                                ' record. GROUP BY over every selected column drops
                                                ' exact duplicate rows.
                                                SqlSelLedger = "SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr, LedgerMastYear.CurBalance, LedgerMastYear.CurDrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr, LedgerMastYear.CurBalance, LedgerMastYear.CurDrCr"

                                                SqlCmdLedger = New SqlCommand(SqlSelLedger, cnnSel)
                                                ' Uses the outer GroupID. The group query was
                                                ' filtered to that same GroupID, so the ledgers
                                                ' belong to the group just shown.
                                                SqlCmdLedger.Parameters.AddWithValue("@GroupID", cldr2("GroupID"))
                                                SqlCmdLedger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                SqlCmdLedger.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                drLedger = SqlCmdLedger.ExecuteReader

                                                If drLedger.HasRows Then
                                                    While drLedger.Read

                                                        ' Each ledger takes the next row index.
                                                        lrowint = lrowint + 1
                                                        .Rows.Add()
                                                        .Item("LiabilitiesCol", lrowint).Value = CurBalance.Replicate(" ", 10) & drLedger("ledgername")
                                                        .Item("lledgeridcol", lrowint).Value = drLedger("ledgerid")
                                                        .Item("lIsLedgerRowcol", lrowint).Value = "True"

                                                        ' The stored current balance is shown as is, with
                                                        ' its side. A CurDrCr that is neither Dr nor Cr
                                                        ' leaves the amount and side cells empty.
                                                        If drLedger("CurDrCr") = "Dr" Then
                                                            .Item("lledtotcol", lrowint).Value = FormatNumber(drLedger("curbalance"), 2)
                                                            .Item("lpluscol", lrowint).Value = "Dr"
                                                        ElseIf drLedger("CurDrCr") = "Cr" Then
                                                            .Item("lledtotcol", lrowint).Value = FormatNumber(drLedger("curbalance"), 2)
                                                            .Item("lpluscol", lrowint).Value = "Cr"
                                                        End If

                                                        My.Application.DoEvents()
                                                    End While
                                                End If
                                                ' Closed here so the next group row can open its own
                                                ' readers.
                                                drLedger.Close()

                                            End If
                                        End With
                                    ElseIf TrBalGrpType <> "SubGroup" Then
                                        '-------------------------------------------------------------------------
                                        'here fetching data for ledger
                                        '-------------------------------------------------------------------------

                                        Dim SqlSelLedger As String
                                        Dim SqlCmdLedger As SqlCommand
                                        Dim drLedger As SqlDataReader

                                        ' A group with a NULL name still lists its ledgers when
                                        ' the ledger level is on, placed straight under the
                                        ' sub-group row with no group heading.
                                        SqlSelLedger = "SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr, LedgerMastYear.CurBalance, LedgerMastYear.CurDrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr, LedgerMastYear.CurBalance, LedgerMastYear.CurDrCr"

                                        SqlCmdLedger = New SqlCommand(SqlSelLedger, cnnSel)
                                        SqlCmdLedger.Parameters.AddWithValue("@GroupID", cldr2("GroupID"))
                                        SqlCmdLedger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                        SqlCmdLedger.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        drLedger = SqlCmdLedger.ExecuteReader

                                        If drLedger.HasRows Then
                                            While drLedger.Read

                                                lrowint = lrowint + 1
                                                .Rows.Add()
                                                .Item("LiabilitiesCol", lrowint).Value = CurBalance.Replicate(" ", 10) & drLedger("ledgername")
                                                .Item("lledgeridcol", lrowint).Value = drLedger("ledgerid")
                                                .Item("lIsLedgerRowcol", lrowint).Value = "True"

                                                If drLedger("CurDrCr") = "Dr" Then
                                                    .Item("lledtotcol", lrowint).Value = FormatNumber(drLedger("curbalance"), 2)
                                                    .Item("lpluscol", lrowint).Value = "Dr"
                                                ElseIf drLedger("CurDrCr") = "Cr" Then
                                                    .Item("lledtotcol", lrowint).Value = FormatNumber(drLedger("curbalance"), 2)
                                                    .Item("lpluscol", lrowint).Value = "Cr"
                                                End If

                                                My.Application.DoEvents()
                                            End While
                                        End If
                                        drLedger.Close()
                                    End If
                                End While
                            End If
                            ' Closed here before the next sub-group row runs its own queries.
                            cldrgrp.Close()
                        End If
                        ' Moves past the last row written for this sub-group so the next sub-group
                        ' heading gets a new index.
                        lrowint = lrowint + 1
                    End With
                End While
            End If
            ' The outer reader is closed only after every nested query for every sub-group has
            ' finished.
            cldr2.Close()

            ' DGVLRows ends up holding the number of rows left visible, for use elsewhere in the
            ' form.
            DGVLRows = 0
            With DGVLiabilities
                For lsrcrow As Integer = 0 To .RowCount - 1
                    ' A row stays visible only if the column at index 1 or 3 holds a positive
                    ' amount. An empty cell gives 0 through CDec, so a sub-group with equal Dr and
                    ' Cr sums, or a ledger showing 0.00, is hidden, while 2,500.00 keeps its row.
                    If CDec(.Item(1, lsrcrow).Value) > 0 Or CDec(.Item(3, lsrcrow).Value) > 0 Then
                        .Rows(lsrcrow).Visible = True
                        DGVLRows = DGVLRows + 1
                        ' lvisiblecol records the same visible or hidden choice in the row's data.
                        .Item("lvisiblecol", lsrcrow).Value = True
                    Else
                        .Rows(lsrcrow).Visible = False
                        .Item("lvisiblecol", lsrcrow).Value = False
                    End If
                Next lsrcrow
            End With

        End Using

        ' Leaves the function here so normal flow never enters the ErrorHandler block.
        Exit Function

ErrorHandler:
        ' Error 13 is the type-mismatch code. It resumes at the next statement; any other error is
        ' shown with its number and description.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If

    End Function

End Class
