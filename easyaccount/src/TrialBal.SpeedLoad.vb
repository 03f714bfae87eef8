' Builds a trial balance in DataGridView1 from the current company's ledger balances for
' CurAcYear, then shows debit and credit totals and their difference in Label1 to Label5. Each
' sub-group gets a top row with its net balance. Depending on TrBalGrpType, group rows with their
' own net follow, then ledger rows whose current balance goes into the debit or credit column. All
' queries share one open connection, and readers stay open while inner ones run, which SqlClient
' only allows with multiple active result sets enabled. RowCnt tracks the grid index of the row
' being filled, so every level must advance it exactly once per added row.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

#Region "Load GridGrpLedTrialBal"
    ''' <summary>
    ''' Rows at every level are written at index RowCnt right after Rows.Add. So RowCnt must equal
    ''' the new row's index before each write, starting from 0 on the cleared grid.
    ''' </summary>
    Private Sub LoadSpeedGrpLedData(ByVal ToDate As Date)

        Dim RowCnt As Integer = 0
        ' The connection string is read from the application settings key MyConnectionString on
        ' every load. The connection is opened once and reused by every query below.
        Dim sbuffer1 As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SelSql1 As String
        Dim CashBank As Boolean = False
        Dim SqlCommand1 As SqlCommand
        Dim SqlCommand2 As SqlCommand
        Dim SqlCommand3 As SqlCommand

        Dim SqlReader1 As SqlDataReader
        Dim SqlReader2 As SqlDataReader
        Dim SqlReader3 As SqlDataReader
        Dim SqlReader4 As SqlDataReader
        Dim SqlReader5 As SqlDataReader
        Dim SqlReader6 As SqlDataReader

        Dim SqlConnection1 As New SqlClient.SqlConnection(sbuffer1)
        Dim tmpTotDR As Decimal
        Dim tmpTotCR As Decimal
        Dim tmpDRAmt As Decimal
        Dim tmpDRCRAmt As Decimal
        Dim tmpDRAmt1 As Decimal

        ' The Using block disposes the connection when the block ends or an exception escapes,
        ' which also closes any reader still open on it.
        Using SqlConnection1
            SqlConnection1.Open()
            ' The grid is cleared first, so RowCnt = 0 matches the index of the first added row.
            DataGridView1.Rows.Clear()

            ' The inner joins mean only sub-groups that have at least one ledger of this company
            ' with a LedgerMastYear row for the year are listed. GROUP BY makes each (GroupID,
            ' SubGroup, sortno) appear once, and rows come out in sortno order.
            SelSql1 = "SELECT GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno " &
                                "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                "WHERE (LedgerMastYear.Year =@Year) " &
                                "AND (LedgerMast.CompID = @CompID) " &
                                "GROUP BY GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno " &
                                "ORDER BY grpmast.sortno"

            SqlCommand1 = New SqlCommand(SelSql1, SqlConnection1)
            ' If(CurAcYear, "") gives the parameter an empty string instead of Nothing when no
            ' year is set, so the parameter always carries a value.
            SqlCommand1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            SqlCommand1.Parameters.AddWithValue("@CompID", MyCompanyID)
            SqlReader1 = SqlCommand1.ExecuteReader
            ' SqlReader1 stays open for the whole outer loop, and the nested commands below run
            ' while it is still positioned on the current sub-group.
            If SqlReader1.HasRows Then
                While SqlReader1.Read
                    With DataGridView1
                        .Rows.Add()
                        ' The top-level row holds the sub-group name and GroupID in gold; its net
                        ' balance goes into ledtotcol below.
                        .Item("detailscol", RowCnt).Value = SqlReader1("subgroup")
                        .Item("grpidcol", RowCnt).Value = SqlReader1("groupid")
                        .Item("detailscol", RowCnt).Style.ForeColor = Color.DarkGoldenrod

                        ' The accumulators are reset for each sub-group so an empty SUM below
                        ' cannot leave the previous sub-group's amount in place.
                        tmpDRAmt1 = 0
                        tmpDRAmt = 0
                        tmpDRCRAmt = 0

                        ' SUM without GROUP BY always returns exactly one row, so HasRows is true.
                        ' When no ledger matches, the sum is DBNull, which the IsDBNull checks
                        ' turn into 0.
                        SqlCommand2 = New SqlCommand("SELECT SUM(LedgerMastYear.curbalance) AS DrOpBal " &
                                                    "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN " &
                                                    "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                                    "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND " &
                                                    "(GrpMast.GroupID = @GroupID)" &
                                                    " AND (LedgerMastYear.CurDrCr = 'Dr')", SqlConnection1)
                        SqlCommand2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCommand2.Parameters.AddWithValue("@CompID", MyCompanyID)
                        SqlCommand2.Parameters.AddWithValue("@GroupID", SqlReader1("GroupID"))
                        SqlReader3 = SqlCommand2.ExecuteReader
                        With SqlReader3
                            If .HasRows Then
                                .Read()
                                ' The exact text "Cash on Hand" reverses which accumulator takes
                                ' the Dr sum. For that sub-group the Dr total lands in tmpDRAmt;
                                ' for every other one it lands in tmpDRAmt1.
                                If SqlReader1("subgroup") = "Cash on Hand" Then
                                    CashBank = True
                                    If Not IsDBNull(SqlReader3("dropbal")) Then
                                        tmpDRAmt = SqlReader3("dropbal")
                                    Else
                                        tmpDRAmt = 0
                                    End If
                                Else
                                    CashBank = False
                                    If Not IsDBNull(SqlReader3("dropbal")) Then
                                        tmpDRAmt1 = SqlReader3("dropbal")
                                    Else
                                        tmpDRAmt1 = 0
                                    End If
                                End If
                            End If
                        End With
                        ' The reader must be closed before SqlCommand2 is replaced and executed
                        ' again for the Cr sum.
                        SqlReader3.Close()

                        ' This mirrors the Dr query with CurDrCr = 'Cr'. The target accumulator is
                        ' again swapped for "Cash on Hand", so for ordinary sub-groups tmpDRAmt
                        ' ends up as the credit total and tmpDRAmt1 as the debit total.
                        SqlCommand2 = New SqlCommand("SELECT SUM(LedgerMastYear.curbalance) AS CrOpBal " &
                                                    "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN " &
                                                    "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                                    "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND " &
                                                    "(GrpMast.GroupID = @GroupID)" &
                                                    " AND (LedgerMastYear.CurDrCr = 'Cr')", SqlConnection1)
                        SqlCommand2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCommand2.Parameters.AddWithValue("@CompID", MyCompanyID)
                        SqlCommand2.Parameters.AddWithValue("@GroupID", SqlReader1("GroupID"))
                        SqlReader3 = SqlCommand2.ExecuteReader
                        With SqlReader3
                            If .HasRows Then
                                .Read()
                                If SqlReader1("subgroup") = "Cash on Hand" Then
                                    CashBank = True
                                    If Not IsDBNull(SqlReader3("cropbal")) Then
                                        tmpDRAmt1 = SqlReader3("cropbal")
                                    Else
                                        tmpDRAmt1 = 0
                                    End If
                                Else
                                    CashBank = False
                                    If Not IsDBNull(SqlReader3("cropbal")) Then
                                        tmpDRAmt = CDec(SqlReader3("cropbal"))
                                    Else
                                        tmpDRAmt = 0
                                    End If
                                End If
                            End If
                        End With
                        SqlReader3.Close()


                        ' Example for an ordinary sub-group with Dr 500 and Cr 800: tmpDRAmt = 800
                        ' and tmpDRAmt1 = 500, so ledtotcol shows 300 formatted with CSGenDecNos
                        ' plus " Cr". For "Cash on Hand" the same comparison labels the larger Dr
                        ' side as Cr. When both sides are equal, ledtotcol is left empty.
                        If tmpDRAmt > tmpDRAmt1 Then
                            .Item("ledtotcol", RowCnt).Value = Format((CDec(tmpDRAmt) - CDec(tmpDRAmt1)) _
                            , CSGenDecNos) & " Cr"
                            .Item("ledtotcol", RowCnt).Style.ForeColor = Color.DarkGoldenrod
                        ElseIf tmpDRAmt1 > tmpDRAmt Then
                            .Item("ledtotcol", RowCnt).Value = Format((CDec(tmpDRAmt1) - CDec(tmpDRAmt)) _
                            , CSGenDecNos) & " Dr"
                            .Item("ledtotcol", RowCnt).Style.ForeColor = Color.DarkGoldenrod
                        End If
                        ' DoEvents lets the form process pending messages, such as repaints,
                        ' between the many round trips of this long-running load.
                        My.Application.DoEvents()

                        ' TrBalGrpType "Group" stops at the sub-group rows. "SubGroup" adds group
                        ' rows but no ledgers. Any other value adds group rows and ledger rows.
                        If TrBalGrpType <> "Group" Then
                            ' The query is filtered on the parent's GroupID and SubGroup, so it
                            ' returns the distinct GroupName values recorded under that same
                            ' GroupID.
                            SqlCommand2 = New SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName " &
                            "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN " &
                            "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                            "WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID" &
                            " AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", SqlConnection1)
                            SqlCommand2.Parameters.AddWithValue("@SubGroup", SqlReader1("SubGroup"))
                            SqlCommand2.Parameters.AddWithValue("@GroupID", SqlReader1("GroupID"))
                            SqlCommand2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            SqlCommand2.Parameters.AddWithValue("@CompID", MyCompanyID)
                            SqlReader2 = SqlCommand2.ExecuteReader
                            If SqlReader2.HasRows Then
                                While SqlReader2.Read
                                    ' A null GroupName produces no group row. In that case the
                                    ' ElseIf branch below lists the ledgers directly under the
                                    ' sub-group row.
                                    If Not IsDBNull(SqlReader2("groupname")) Then
                                        With DataGridView1
                                            ' RowCnt is incremented before Rows.Add, so it points
                                            ' at the row just appended.
                                            RowCnt += 1
                                            .Rows.Add()
                                            ' The Replicate prefix of 5 here versus 10 for ledgers
                                            ' is the only visual marker of nesting in detailscol.
                                            .Item("detailscol", RowCnt).Value = Replicate(" ", 5) & SqlReader2("groupname")
                                            .Item("detailscol", RowCnt).Style.ForeColor = Color.Blue
                                            .Item("grpidcol", RowCnt).Value = SqlReader2("groupid")
                                            ' IsLedgerRow holds the strings "False" or "True", not
                                            ' Boolean values. Top-level rows never set it.
                                            .Item("IsLedgerRow", RowCnt).Value = "False"

                                            tmpDRAmt1 = 0
                                            tmpDRAmt = 0
                                            tmpDRCRAmt = 0

                                            ' The group's GroupID comes from a query filtered on
                                            ' the parent's GroupID, so these sums cover the same
                                            ' ledgers as the sub-group row. They apply the same
                                            ' "Cash on Hand" swap.
                                            SqlCommand3 = New SqlCommand("SELECT SUM(LedgerMastYear.CurBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast " &
                                                                         "ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                                                         "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND " &
                                                                         "(GrpMast.GroupID = @GroupID)" &
                                                                         " AND (LedgerMastYear.CurDrCr = 'Dr')", SqlConnection1)
                                            SqlCommand3.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            SqlCommand3.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            SqlCommand3.Parameters.AddWithValue("@GroupID", SqlReader2("GroupID"))

                                            SqlReader5 = SqlCommand3.ExecuteReader
                                            With SqlReader5
                                                If .HasRows Then
                                                    .Read()
                                                    If SqlReader1("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(SqlReader5("dropbal")) Then
                                                            tmpDRAmt = SqlReader5("dropbal")
                                                        Else
                                                            tmpDRAmt = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(SqlReader5("dropbal")) Then
                                                            tmpDRAmt1 = SqlReader5("dropbal")
                                                        Else
                                                            tmpDRAmt1 = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            SqlReader5.Close()

                                            SqlCommand2 = New SqlCommand("SELECT SUM(LedgerMastYear.CurBalance) AS CrOpBal FROM GrpMast INNER JOIN " &
                                                                         "LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                                                         "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND " &
                                                                         "(GrpMast.GroupID = @GroupID)" &
                                                                         " AND (LedgerMastYear.CurDrCr = 'Cr')", SqlConnection1)
                                            SqlCommand2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            SqlCommand2.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            SqlCommand2.Parameters.AddWithValue("@GroupID", SqlReader2("GroupID"))
                                            SqlReader3 = SqlCommand2.ExecuteReader
                                            With SqlReader3
                                                If .HasRows Then
                                                    .Read()
                                                    If SqlReader1("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(SqlReader3("cropbal")) Then
                                                            tmpDRAmt1 = SqlReader3("cropbal")
                                                        Else
                                                            tmpDRAmt1 = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(SqlReader3("cropbal")) Then
                                                            tmpDRAmt = SqlReader3("cropbal")
                                                        Else
                                                            tmpDRAmt = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            SqlReader3.Close()

                                            ' The group total shows only the size of the
                                            ' difference, with no Dr/Cr suffix, in blue. For
                                            ' example, Dr 500 and Cr 800 shows 300 and says
                                            ' nothing about the side. Equal sides leave grptotcol
                                            ' empty.
                                            If tmpDRAmt > tmpDRAmt1 Then
                                                .Item("grptotcol", RowCnt).Value = Format((CDec(tmpDRAmt) - CDec(tmpDRAmt1)) _
                                                , CSGenDecNos)
                                                .Item("grptotcol", RowCnt).Style.ForeColor = Color.Blue
                                            ElseIf tmpDRAmt1 > tmpDRAmt Then
                                                .Item("grptotcol", RowCnt).Value = Format((CDec(tmpDRAmt1) - CDec(tmpDRAmt)) _
                                                , CSGenDecNos)
                                                .Item("grptotcol", RowCnt).Style.ForeColor = Color.Blue
                                            End If
                                            My.Application.DoEvents()

                                            ' This inner check means ledgers are listed under a
                                            ' group row only when TrBalGrpType is neither "Group"
                                            ' nor "SubGroup".
                                            If TrBalGrpType <> "SubGroup" Then
                                                ' GROUP BY over every selected column yields one row
                                                ' per distinct ledger-year record. Only curbalance
                                                ' and curdrcr decide what is written to the amount
                                                ' columns.
                                                SqlCommand3 = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, " &
                                                                            "LedgerMastYear.DrCr, ledgermastyear.curbalance, ledgermastyear.curdrcr " &
                                                                             "FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID " &
                                                                             "WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID " &
                                                                             "GROUP BY LedgerMastYear.LedgerID, " &
                                                                            "LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, " &
                                                                            "LedgerMastYear.DrCr, ledgermastyear.curbalance, ledgermastyear.curdrcr", SqlConnection1)
                                                ' The ledgers are fetched by the sub-group's
                                                ' GroupID, which equals the group row's GroupID
                                                ' because of the filter in the group query.
                                                SqlCommand3.Parameters.AddWithValue("@GroupID", SqlReader1("GroupID"))
                                                SqlCommand3.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                SqlCommand3.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                SqlReader4 = SqlCommand3.ExecuteReader
                                                If SqlReader4.HasRows Then
                                                    While SqlReader4.Read
                                                        RowCnt += 1
                                                        .Rows.Add()
                                                        .Item("detailscol", RowCnt).Value = Replicate(" ", 10) & SqlReader4("ledgername")
                                                        .Item("ledidcol", RowCnt).Value = SqlReader4("ledgerid")
                                                        .Item("IsLedgerRow", RowCnt).Value = "True"

                                                        ' For "Cash on Hand", a Dr balance goes to creditcol
                                                        ' and anything else to debitcol; for all other
                                                        ' sub-groups the mapping is direct. Any curdrcr
                                                        ' other than the exact "Dr" is treated as the
                                                        ' opposite side.
                                                        If SqlReader1("subgroup") = "Cash on Hand" Then
                                                            If SqlReader4("curdrcr") = "Dr" Then
                                                                .Item("creditcol", RowCnt).Value = Format(SqlReader4("curbalance"), CSGenDecNos)
                                                            Else
                                                                .Item("debitcol", RowCnt).Value = Format(SqlReader4("curbalance"), CSGenDecNos)
                                                            End If

                                                        Else
                                                            If SqlReader4("curdrcr") = "Dr" Then
                                                                .Item("debitcol", RowCnt).Value = Format(SqlReader4("curbalance"), CSGenDecNos)
                                                            Else
                                                                .Item("creditcol", RowCnt).Value = Format(SqlReader4("curbalance"), CSGenDecNos)
                                                            End If
                                                        End If
                                                        My.Application.DoEvents()
                                                    End While
                                                End If
                                                ' Each ledger reader is closed before the group
                                                ' reader advances to its next row.
                                                SqlReader4.Close()
                                            End If
                                        End With

                                    ElseIf TrBalGrpType <> "SubGroup" Then
                                        ' This is the same ledger listing as above, used when the
                                        ' group name is null. The ledgers then sit directly under
                                        ' the sub-group row at the same indentation.
                                        SqlCommand3 = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, " &
                                                                    "LedgerMastYear.DrCr, ledgermastyear.curbalance, ledgermastyear.curdrcr " &
                                                                    "FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID " &
                                                                    "WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID " &
                                                                    "GROUP BY LedgerMastYear.LedgerID, " &
                                                                    "LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, " &
                                                                    "LedgerMastYear.DrCr, ledgermastyear.curbalance, ledgermastyear.curdrcr", SqlConnection1)
                                        SqlCommand3.Parameters.AddWithValue("@GroupID", SqlReader1("GroupID"))
                                        SqlCommand3.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                        SqlCommand3.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        SqlReader6 = SqlCommand3.ExecuteReader
                                        If SqlReader6.HasRows Then
                                            While SqlReader6.Read
                                                RowCnt += 1
                                                .Rows.Add()
                                                .Item("detailscol", RowCnt).Value = Replicate(" ", 10) & SqlReader6("ledgername")
                                                .Item("ledidcol", RowCnt).Value = SqlReader6("ledgerid")
                                                .Item("IsLedgerRow", RowCnt).Value = "True"

                                                If SqlReader1("subgroup") = "Cash on Hand" Then
                                                    If SqlReader6("curdrcr") = "Dr" Then
                                                        .Item("creditcol", RowCnt).Value = Format(SqlReader6("curbalance"), CSGenDecNos)
                                                    Else
                                                        .Item("debitcol", RowCnt).Value = Format(SqlReader6("curbalance"), CSGenDecNos)
                                                    End If

                                                Else
                                                    If SqlReader6("curdrcr") = "Dr" Then
                                                        .Item("debitcol", RowCnt).Value = Format(SqlReader6("curbalance"), CSGenDecNos)
                                                    Else
                                                        .Item("creditcol", RowCnt).Value = Format(SqlReader6("curbalance"), CSGenDecNos)
                                                    End If
                                                End If
                                                My.Application.DoEvents()
                                            End While
                                        End If
                                        ' SqlReader6 is closed on this path just as SqlReader4 is
                                        ' on the other, so the next group iteration starts with no
                                        ' extra reader open.
                                        SqlReader6.Close()
                                    End If
                                End While
                            End If
                            ' The group reader is closed before SqlReader1 moves on, so only the
                            ' outer reader remains open between sub-groups.
                            SqlReader2.Close()
                        End If
                        ' This final increment moves RowCnt past the last row written for this
                        ' sub-group, so the next top-level row lands at its own index.
                        RowCnt += 1
                    End With
                End While
            End If

            ' The totals are recomputed from what the grid displays, so the "Cash on Hand" column
            ' swap is already reflected in them.
            tmpTotDR = 0
            tmpTotCR = 0

            ' RowCnt is reused as the loop index. An empty cell holds Nothing, and CDec(Nothing)
            ' gives 0, so rows without an amount add nothing. Only positive amounts are summed.
            For RowCnt = 0 To DataGridView1.RowCount - 1
                If CDec(DataGridView1.Item("DebitCol", RowCnt).Value) > 0 Then
                    ' The cell holds the formatted string, which is converted back to Decimal when
                    ' it is added to the total.
                    tmpTotDR += DataGridView1.Item("DebitCol", RowCnt).Value
                End If
                If CDec(DataGridView1.Item("CreditCol", RowCnt).Value) > 0 Then
                    tmpTotCR += DataGridView1.Item("CreditCol", RowCnt).Value
                End If
            Next
            ' UseCrDrInEntries decides which label pair shows which side. When it is False, Label1
            ' and Label3 belong to debit and Label2 and Label4 to credit. When it is True, the
            ' pairs are swapped.
            If UseCrDrInEntries = False Then
                Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, tmpTotDR, True)
                Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, tmpTotCR, True)
                ' Example: debits 1000 and credits 700 show 300 in Label3 here, or in Label4 in
                ' the swapped branch. Label5 is shown whenever the totals differ and hidden when
                ' they balance.
                If tmpTotDR > tmpTotCR Then
                    Label3.Visible = True
                    Label4.Visible = False
                    Label5.Visible = True
                    Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, tmpTotDR - tmpTotCR, True)
                ElseIf tmpTotCR > tmpTotDR Then
                    Label4.Visible = True
                    Label3.Visible = False
                    Label5.Visible = True
                    Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, tmpTotCR - tmpTotDR, True)
                Else
                    Label3.Visible = False
                    Label4.Visible = False
                    Label5.Visible = False
                End If
            Else
                ' In this branch the debit total goes into Label2 and the credit total into
                ' Label1, mirroring the branch above.
                Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, tmpTotDR, True)
                Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, tmpTotCR, True)
                If tmpTotDR > tmpTotCR Then
                    Label4.Visible = True
                    Label3.Visible = False
                    Label5.Visible = True
                    Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, tmpTotDR - tmpTotCR, True)
                ElseIf tmpTotCR > tmpTotDR Then
                    Label3.Visible = True
                    Label4.Visible = False
                    Label5.Visible = True
                    Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, tmpTotCR - tmpTotDR, True)
                Else
                    ' When the totals match, all three difference labels are hidden, so no stale
                    ' difference from an earlier load stays visible.
                    Label3.Visible = False
                    Label4.Visible = False
                    Label5.Visible = False
                End If
            End If

            With DataGridView1
                Dim i1 As Integer
                ' Columns are addressed here by position 1 to 4, not by name. A row stays visible
                ' if any of those cells holds a positive number or non-empty text, and is hidden
                ' otherwise.
                For i1 = 0 To .RowCount - 1
                    ' VB Or does not short-circuit, so all four cells are converted for every row.
                    ' CStr of an empty cell compares equal to "".
                    If CDec(.Item(1, i1).Value) > 0 Or CStr(.Item(2, i1).Value) <> "" Or CDec(.Item(3, i1).Value) > 0 Or CDec(.Item(4, i1).Value) > 0 Then
                        .Rows(i1).Visible = True
                    Else
                        .Rows(i1).Visible = False
                    End If
                Next
            End With
        End Using
        Exit Sub

        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

#End Region

End Class
