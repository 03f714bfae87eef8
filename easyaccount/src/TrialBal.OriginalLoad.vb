' Builds the trial-balance grid for the current accounting year and company up to a given date:
' group rows first, then optional sub-group rows and ledger rows under each group, and finally
' debit and credit totals in the labels. At every level, opening balances are split by their Dr/Cr
' flag and then netted against the sum of credit minus debit from TransData up to ToDate.
' TrBalGrpType sets how deep the listing goes. All queries share one open connection while the
' outer readers stay open, and RowIndex tracks the grid row being filled.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills DataGridView1 from scratch. Only ToDate's date part reaches the queries, so every
    ''' transaction dated that day counts. It relies on CurAcYear, MyCompanyID, TrBalGrpType and
    ''' CSGenDecNos already holding the wanted values.
    ''' </summary>
    Private Function LoadGrpLedDataOriginal(ByVal ToDate As Date)
        ' Error 13 (type mismatch, such as DBNull read into a Decimal) resumes at the next
        ' statement, so one bad value doesn't stop the load. Any other error shows a message box
        ' and ends the load, and the rows already added stay in the grid.
        On Error GoTo ErrTrap
        ' Group, sub-group and ledger readers stay open while more commands run on this one
        ' connection. The connection string must therefore allow multiple active result sets, or
        ' SqlClient refuses the nested ExecuteReader calls.
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(ConStr)
            Dim drgrp As SqlClient.SqlDataReader
            Dim drop As SqlClient.SqlDataReader
            Dim CmdGrp, CmdDrOp, CmdCrOp As SqlClient.SqlCommand
            Dim MyCrOpBal, MyDrOpBal As Decimal
            ' Index of the grid row being written. The grid is cleared first, so each Rows.Add
            ' appends at RowIndex as long as every Add is paired with exactly one increment.
            Dim RowIndex As Integer = 0

            MyConnection.Open()
            ' Clearing makes RowIndex 0 line up with the first row added.
            DataGridView1.Rows.Clear()
            '--- First Load Group
            Dim BalAmount As Decimal
            ' Lists only groups that have at least one ledger with a LedgerMastYear row for this
            ' year and company. GROUP BY collapses the ledger joins to one row per group.
            CmdGrp = New SqlClient.SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup", MyConnection)
            CmdGrp.Parameters.AddWithValue("@Year", CurAcYear)
            CmdGrp.Parameters.AddWithValue("@CompID", MyCompanyID)
            drgrp = CmdGrp.ExecuteReader
            ' With no groups, the grid stays empty, both totals come out 0, and the difference
            ' labels are hidden.
            If drgrp.HasRows Then
                With DataGridView1
                    Do While drgrp.Read
                        .Rows.Add()
                        ' The group row is captioned with its SubGroup value. It gets no grpIDCol,
                        ' LedIDCol or IsLedgerRow value, unlike the rows added beneath it.
                        .Item("DetailsCol", RowIndex).Value = drgrp.Item("subgroup")
                        .Item("DetailsCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod

                        ' Reset for each group, so a group whose queries return nothing doesn't
                        ' inherit the previous group's amounts.
                        MyDrOpBal = 0.0
                        MyCrOpBal = 0.0
                        BalAmount = 0.0
                        ' Total opening balance of this group's ledgers flagged Dr for the year.
                        CmdDrOp = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConnection)
                        CmdDrOp.Parameters.AddWithValue("@Year", CurAcYear)
                        CmdDrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                        CmdDrOp.Parameters.AddWithValue("@GroupID", drgrp.Item("GroupID"))
                        ' Without CloseConnection, closing this reader leaves MyConnection open, and
                        ' every later command in the loop still needs that connection.
                        drop = CmdDrOp.ExecuteReader
                        With drop
                            If .HasRows Then
                                .Read()
                                ' SUM over no matching rows still returns one row holding NULL,
                                ' which becomes 0 here.
                                If Not IsDBNull(.Item("dropbal")) Then
                                    MyDrOpBal = .Item("dropbal")
                                Else
                                    MyDrOpBal = 0
                                End If
                            End If
                        End With
                        ' Each single-value reader is closed before the next query, so only the
                        ' outer listing readers stay open on the connection.
                        drop.Close()
                        drop = Nothing

                        ' Same total for ledgers flagged Cr.
                        CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConnection)
                        CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                        CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                        CmdCrOp.Parameters.AddWithValue("@GroupID", drgrp.Item("GroupID"))
                        drop = CmdCrOp.ExecuteReader
                        With drop
                            If .HasRows Then
                                .Read()
                                If Not IsDBNull(.Item("cropbal")) Then
                                    MyCrOpBal = .Item("cropbal")
                                Else
                                    MyCrOpBal = 0
                                End If
                            End If
                        End With
                        drop.Close()
                        drop = Nothing
                        ' Net movement (credit minus debit) for the group's transactions in the
                        ' year, dated up to ToDate. The date condition in WHERE drops ledgers
                        ' without transactions, and with GROUP BY an empty match returns no row,
                        ' so BalAmount stays 0. A positive result means a net credit.
                        CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID LEFT OUTER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMastYear.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConnection)
                        CmdCrOp.Parameters.AddWithValue("@GroupID", drgrp.Item("groupid"))
                        CmdCrOp.Parameters.AddWithValue("@ToDate", ToDate.Date)
                        CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                        CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                        drop = CmdCrOp.ExecuteReader
                        With drop
                            If .HasRows Then
                                .Read()
                                ' A NULL sum here raises error 13. ErrTrap then resumes after this
                                ' line, so BalAmount keeps 0.
                                BalAmount = drop.Item("balamt")
                            End If
                        End With
                        drop.Close()
                        drop = Nothing

                        ' All three branches place the net CrOp + BalAmount - DrOp: a positive net
                        ' goes to CreditCol, a negative one goes to DebitCol as its magnitude, and
                        ' exactly zero writes neither. Example: DrOp 500, CrOp 200, BalAmount 100
                        ' gives 300 against 500, so DebitCol shows 200.
                        If BalAmount > 0 Then
                            If (BalAmount + MyCrOpBal) > MyDrOpBal Then
                                .Item("CreditCol", RowIndex).Value = (MyCrOpBal + BalAmount) - MyDrOpBal
                                .Item("CreditCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf MyDrOpBal > (MyCrOpBal + BalAmount) Then
                                .Item("DebitCol", RowIndex).Value = (MyDrOpBal - (BalAmount + MyCrOpBal))
                                .Item("DebitCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        ElseIf BalAmount < 0 Then
                            ' Example: BalAmount -300, DrOp 100, CrOp 250 gives 400 against 250,
                            ' so DebitCol shows 150.
                            If (Math.Abs(BalAmount) + MyDrOpBal) > MyCrOpBal Then
                                .Item("DebitCol", RowIndex).Value = (Math.Abs(BalAmount) + MyDrOpBal) - MyCrOpBal
                                .Item("DebitCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf MyCrOpBal > (MyDrOpBal + Math.Abs(BalAmount)) Then
                                .Item("CreditCol", RowIndex).Value = (MyCrOpBal - (Math.Abs(BalAmount) + MyDrOpBal))
                                .Item("CreditCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            End If
                        Else
                            ' With no movement, the opening balances alone decide the side. Equal
                            ' openings leave both columns empty.
                            If MyDrOpBal > MyCrOpBal Then
                                .Item("DebitCol", RowIndex).Value = MyDrOpBal - MyCrOpBal
                                .Item("DebitCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            ElseIf MyDrOpBal < MyCrOpBal Then
                                .Item("CreditCol", RowIndex).Value = MyCrOpBal - MyDrOpBal
                                .Item("CreditCol", RowIndex).Style.ForeColor = Color.DarkGoldenrod
                            End If

                        End If
                        ' "Group" skips sub-group rows and takes the ElseIf, which lists ledgers
                        ' straight under the group. "SubGroup" adds sub-group rows but no ledgers.
                        ' Any other value adds sub-group rows with ledgers under each.
                        If TrBalGrpType <> "Group" Then
                            '--- Fill SubGroup
                            Dim MyDrOpBalSG, MyCrOpBalSG As Decimal
                            Dim drgrpsg As SqlClient.SqlDataReader
                            Dim CmdGrpSg As SqlClient.SqlCommand
                            ' Filtered on the current group's own SubGroup and GroupID, so it
                            ' returns that group's GroupName entries, each shown as a child row of
                            ' the group.
                            CmdGrpSg = New SqlClient.SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", MyConnection)
                            CmdGrpSg.Parameters.AddWithValue("@SubGroup", drgrp.Item("SubGroup"))
                            CmdGrpSg.Parameters.AddWithValue("@GroupID", drgrp.Item("GroupID"))
                            CmdGrpSg.Parameters.AddWithValue("@Year", CurAcYear)
                            CmdGrpSg.Parameters.AddWithValue("@CompID", MyCompanyID)

                            drgrpsg = CmdGrpSg.ExecuteReader
                            If drgrpsg.HasRows Then
                                Do While drgrpsg.Read
                                    ' A row with a NULL GroupName adds no grid row and leaves
                                    ' RowIndex unchanged.
                                    If Not IsDBNull(drgrpsg.Item("groupname")) Then
                                        With DataGridView1
                                            ' Advancing before Rows.Add makes RowIndex name the
                                            ' row just appended.
                                            RowIndex += 1
                                            .Rows.Add()
                                            ' The prefix count of 5 here, against 10 on ledger
                                            ' rows, sets the levels apart in DetailsCol.
                                            .Item("DetailsCol", RowIndex).Value = CurBalance.Replicate(" ", 5) & drgrpsg.Item("groupname")
                                            .Item("DetailsCol", RowIndex).Style.ForeColor = Color.Blue
                                            .Item("grpIDCol", RowIndex).Value = drgrpsg.Item("groupid")
                                            ' IsLedgerRow holds the string "False" here and "True"
                                            ' on ledger rows. grpIDCol or LedIDCol carries the
                                            ' row's key.
                                            .Item("IsLedgerRow", RowIndex).Value = "False"
                                            MyDrOpBalSG = 0.0
                                            MyCrOpBalSG = 0.0
                                            BalAmount = 0.0
                                            ' The same three queries as the group row, run again
                                            ' for drgrpsg's GroupID. The results go into the SG
                                            ' variables, and the group row's cells are already
                                            ' written.
                                            CmdDrOp = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", MyConnection)
                                            CmdDrOp.Parameters.AddWithValue("@Year", CurAcYear)
                                            CmdDrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            CmdDrOp.Parameters.AddWithValue("@GroupID", drgrpsg.Item("GroupID"))
                                            drop = CmdDrOp.ExecuteReader
                                            With drop
                                                If .HasRows Then
                                                    .Read()
                                                    If Not IsDBNull(.Item("dropbal")) Then
                                                        MyDrOpBalSG = .Item("dropbal")
                                                    Else
                                                        MyDrOpBalSG = 0
                                                    End If
                                                End If
                                            End With
                                            drop.Close()
                                            drop = Nothing

                                            CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", MyConnection)
                                            CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                                            CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            CmdCrOp.Parameters.AddWithValue("@GroupID", drgrpsg.Item("GroupID"))
                                            drop = CmdCrOp.ExecuteReader
                                            With drop
                                                If .HasRows Then
                                                    .Read()
                                                    If Not IsDBNull(.Item("cropbal")) Then
                                                        MyCrOpBalSG = .Item("cropbal")
                                                    Else
                                                        MyCrOpBalSG = 0
                                                    End If
                                                End If
                                            End With
                                            drop.Close()
                                            drop = Nothing
                                            CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID LEFT OUTER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year AND LedgerMastYear.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", MyConnection)
                                            CmdCrOp.Parameters.AddWithValue("@GroupID", drgrpsg.Item("groupid"))
                                            CmdCrOp.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                            CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                                            CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)

                                            drop = CmdCrOp.ExecuteReader
                                            With drop
                                                If .HasRows Then
                                                    .Read()
                                                    ' A NULL sum is checked here, so it becomes 0
                                                    ' without going through ErrTrap.
                                                    If Not IsDBNull(.Item("balamt")) Then
                                                        BalAmount = .Item("balamt")
                                                    Else
                                                        BalAmount = 0
                                                    End If
                                                End If
                                            End With
                                            drop.Close()
                                            drop = Nothing

                                            ' Same netting as the group row, but GrpTotCol
                                            ' receives only the magnitude with no Dr/Cr marker, so
                                            ' the side can't be read from this cell. Example: DrOp
                                            ' 0, CrOp 400, BalAmount -100 gives 100 against 400,
                                            ' and GrpTotCol shows 300.
                                            If BalAmount > 0 Then
                                                If (BalAmount + MyCrOpBalSG) > MyDrOpBalSG Then
                                                    .Item("GrpTotCol", RowIndex).Value = (MyCrOpBalSG + BalAmount) - MyDrOpBalSG
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                ElseIf MyDrOpBalSG > (MyCrOpBalSG + BalAmount) Then
                                                    .Item("GrpTotCol", RowIndex).Value = (MyDrOpBalSG - (BalAmount + MyCrOpBalSG))
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                End If
                                            ElseIf BalAmount < 0 Then
                                                If (Math.Abs(BalAmount) + MyDrOpBalSG) > MyCrOpBalSG Then
                                                    .Item("GrpTotCol", RowIndex).Value = (Math.Abs(BalAmount) + MyDrOpBalSG) - MyCrOpBalSG
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                ElseIf MyCrOpBalSG > (MyDrOpBalSG + Math.Abs(BalAmount)) Then
                                                    .Item("GrpTotCol", RowIndex).Value = (MyCrOpBalSG - (Math.Abs(BalAmount) + MyDrOpBalSG))
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                End If
                                            Else
                                                If MyDrOpBalSG > MyCrOpBalSG Then
                                                    .Item("GrpTotCol", RowIndex).Value = MyDrOpBalSG - MyCrOpBalSG
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                ElseIf MyDrOpBalSG < MyCrOpBalSG Then
                                                    .Item("GrpTotCol", RowIndex).Value = MyCrOpBalSG - MyDrOpBalSG
                                                    .Item("GrpTotCol", RowIndex).Style.ForeColor = Color.Blue
                                                End If
                                            End If

                                            ' Reached only when TrBalGrpType is neither "Group"
                                            ' nor "SubGroup". In that case ledgers are listed
                                            ' under every sub-group row.
                                            If TrBalGrpType <> "SubGroup" Then
                                                '--- Fill Ledger
                                                Dim drled As SqlClient.SqlDataReader
                                                Dim cmdLed As SqlClient.SqlCommand
                                                ' Ledgers of the group with their opening balance
                                                ' and Dr/Cr flag for the year. GROUP BY over every
                                                ' selected column folds identical rows into one.
                                                cmdLed = New SqlClient.SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConnection)
                                                ' Uses the outer group's ID rather than drgrpsg's.
                                                ' The sub-group query was filtered to that same
                                                ' GroupID, so the two match.
                                                cmdLed.Parameters.AddWithValue("@GroupID", drgrp.Item("GroupID"))
                                                cmdLed.Parameters.AddWithValue("@Year", CurAcYear)
                                                cmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                drled = cmdLed.ExecuteReader
                                                ' drgrp, drgrpsg and drled are all open on
                                                ' MyConnection at this point.
                                                If drled.HasRows Then
                                                    Do While drled.Read
                                                        RowIndex += 1
                                                        .Rows.Add()
                                                        .Item("DetailsCol", RowIndex).Value = CurBalance.Replicate(" ", 10) & drled.Item("ledgername")
                                                        .Item("LedIDCol", RowIndex).Value = drled.Item("ledgerid")
                                                        .Item("IsLedgerRow", RowIndex).Value = "True"
                                                        Dim MyCrOpBalLed, MyDrOpBalLed, OpBalAmt As Decimal
                                                        OpBalAmt = 0.0
                                                        MyDrOpBalLed = 0.0
                                                        MyCrOpBalLed = 0.0
                                                        BalAmount = 0.0
                                                        ' Only "Dr" or "Cr" fills an opening side. Any other
                                                        ' flag leaves both at 0, so the ledger is shown by
                                                        ' its movement alone.
                                                        If drled.Item("DrCr") = "Dr" Then
                                                            MyDrOpBalLed = drled.Item("opbalance")
                                                            MyCrOpBalLed = 0
                                                        ElseIf drled.Item("DrCr") = "Cr" Then
                                                            MyDrOpBalLed = 0
                                                            MyCrOpBalLed = drled.Item("opbalance")
                                                        End If
                                                        ' Ledger movement comes straight from TransData,
                                                        ' filtered on TransData.CompID with the same date
                                                        ' and year bounds. Without GROUP BY, an empty match
                                                        ' still returns one row with a NULL sum, which
                                                        ' becomes 0 below.
                                                        CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                                        CmdCrOp.Parameters.AddWithValue("@LedgerID", drled.Item("ledgerid"))
                                                        CmdCrOp.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                                        CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                                                        CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                        drop = CmdCrOp.ExecuteReader
                                                        With drop
                                                            If .HasRows Then
                                                                .Read()
                                                                If Not IsDBNull(.Item("balamt")) Then
                                                                    OpBalAmt = .Item("balamt")
                                                                Else
                                                                    OpBalAmt = 0
                                                                End If
                                                            End If
                                                        End With
                                                        drop.Close()
                                                        drop = Nothing

                                                        ' LedTotCol gets text rather than a number: the net
                                                        ' formatted with CSGenDecNos, followed by " Cr" or "
                                                        ' Dr". Example: opening 1000 Dr with movement +1500
                                                        ' gives "500 Cr". If movement and opening cancel
                                                        ' exactly (1000 Dr, +1000), no branch writes, and
                                                        ' the cell stays empty.
                                                        If OpBalAmt > 0 Then
                                                            If MyCrOpBalLed > 0 Then
                                                                .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed + OpBalAmt, CSGenDecNos) & " Cr"
                                                            ElseIf MyDrOpBalLed > 0 Then
                                                                If OpBalAmt > MyDrOpBalLed Then
                                                                    .Item("LedTotCol", RowIndex).Value = Format(OpBalAmt - MyDrOpBalLed, CSGenDecNos) & " Cr"
                                                                ElseIf OpBalAmt < MyDrOpBalLed Then
                                                                    .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed - OpBalAmt, CSGenDecNos) & " Dr"
                                                                End If
                                                            Else
                                                                .Item("LedTotCol", RowIndex).Value = Format(OpBalAmt, CSGenDecNos) & " Cr"
                                                            End If
                                                        ElseIf OpBalAmt < 0 Then
                                                            ' Example: opening 200 Cr with movement -350 gives
                                                            ' "150 Dr", while movement -150 gives "50 Cr".
                                                            If MyCrOpBalLed > 0 Then
                                                                If Math.Abs(OpBalAmt) > MyCrOpBalLed Then
                                                                    .Item("LedTotCol", RowIndex).Value = Format(Math.Abs(OpBalAmt) - MyCrOpBalLed, CSGenDecNos) & " Dr"
                                                                ElseIf Math.Abs(OpBalAmt) < MyCrOpBalLed Then
                                                                    .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed - Math.Abs(OpBalAmt), CSGenDecNos) & " Cr"
                                                                End If
                                                            ElseIf MyDrOpBalLed > 0 Then
                                                                .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed + Math.Abs(OpBalAmt), CSGenDecNos) & " Dr"
                                                            Else
                                                                .Item("LedTotCol", RowIndex).Value = Format(Math.Abs(OpBalAmt), CSGenDecNos) & " Dr"
                                                            End If
                                                        Else
                                                            ' With no movement, the opening balance is shown on
                                                            ' its own side. A zero opening leaves the cell
                                                            ' empty.
                                                            If MyDrOpBalLed > 0 Then
                                                                .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed, CSGenDecNos) & " Dr"
                                                            ElseIf MyCrOpBalLed > 0 Then
                                                                .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed, CSGenDecNos) & " Cr"
                                                            End If
                                                        End If
                                                    Loop
                                                End If
                                                ' Closed before drgrpsg reads its next row, so at
                                                ' most one ledger reader is open at a time.
                                                drled.Close()
                                                drled = Nothing
                                            End If
                                        End With
                                    End If
                                Loop
                            End If
                            ' Closed before this group's RowIndex step and the next group's
                            ' queries.
                            drgrpsg.Close()
                            drgrpsg = Nothing
                        ElseIf TrBalGrpType <> "SubGroup" Then
                            '--- Fill Ledger in Group Type
                            Dim drled As SqlClient.SqlDataReader
                            Dim cmdLed As SqlClient.SqlCommand
                            ' The same ledger listing as in the sub-group branch, used in "Group"
                            ' mode where ledgers sit directly under the group row. A change to the
                            ' ledger netting in either copy must be made in both.
                            cmdLed = New SqlClient.SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", MyConnection)
                            cmdLed.Parameters.AddWithValue("@GroupID", drgrp.Item("GroupID"))
                            cmdLed.Parameters.AddWithValue("@Year", CurAcYear)
                            cmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)

                            ' drgrp and drled are both open on MyConnection here.
                            drled = cmdLed.ExecuteReader
                            If drled.HasRows Then
                                Do While drled.Read
                                    RowIndex += 1
                                    .Rows.Add()
                                    .Item("DetailsCol", RowIndex).Value = CurBalance.Replicate(" ", 10) & drled.Item("ledgername")
                                    .Item("LedIDCol", RowIndex).Value = drled.Item("ledgerid")
                                    .Item("IsLedgerRow", RowIndex).Value = "True"
                                    Dim MyCrOpBalLed, MyDrOpBalLed, OpBalAmt As Decimal
                                    OpBalAmt = 0.0
                                    MyDrOpBalLed = 0.0
                                    MyCrOpBalLed = 0.0
                                    BalAmount = 0.0
                                    If drled.Item("DrCr") = "Dr" Then
                                        MyDrOpBalLed = drled.Item("opbalance")
                                        MyCrOpBalLed = 0
                                    ElseIf drled.Item("DrCr") = "Cr" Then
                                        MyDrOpBalLed = 0
                                        MyCrOpBalLed = drled.Item("opbalance")
                                    End If
                                    CmdCrOp = New SqlClient.SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID", MyConnection)
                                    CmdCrOp.Parameters.AddWithValue("@LedgerID", drled.Item("ledgerid"))
                                    CmdCrOp.Parameters.AddWithValue("@ToDate", ToDate.Date)
                                    CmdCrOp.Parameters.AddWithValue("@Year", CurAcYear)
                                    CmdCrOp.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    drop = CmdCrOp.ExecuteReader
                                    With drop
                                        If .HasRows Then
                                            .Read()
                                            If Not IsDBNull(.Item("balamt")) Then
                                                OpBalAmt = .Item("balamt")
                                            Else
                                                OpBalAmt = 0
                                            End If
                                        End If
                                    End With
                                    drop.Close()
                                    drop = Nothing

                                    ' Same Dr/Cr netting and text format as the ledger rows under
                                    ' sub-groups, including an empty cell when opening and
                                    ' movement cancel.
                                    If OpBalAmt > 0 Then
                                        If MyCrOpBalLed > 0 Then
                                            .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed + OpBalAmt, CSGenDecNos) & " Cr"
                                        ElseIf MyDrOpBalLed > 0 Then
                                            If OpBalAmt > MyDrOpBalLed Then
                                                .Item("LedTotCol", RowIndex).Value = Format(OpBalAmt - MyDrOpBalLed, CSGenDecNos) & " Cr"
                                            ElseIf OpBalAmt < MyDrOpBalLed Then
                                                .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed - OpBalAmt, CSGenDecNos) & " Dr"
                                            End If
                                        Else
                                            .Item("LedTotCol", RowIndex).Value = Format(OpBalAmt, CSGenDecNos) & " Cr"
                                        End If
                                    ElseIf OpBalAmt < 0 Then
                                        If MyCrOpBalLed > 0 Then
                                            If Math.Abs(OpBalAmt) > MyCrOpBalLed Then
                                                .Item("LedTotCol", RowIndex).Value = Format(Math.Abs(OpBalAmt) - MyCrOpBalLed, CSGenDecNos) & " Dr"
                                            ElseIf Math.Abs(OpBalAmt) < MyCrOpBalLed Then
                                                .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed - Math.Abs(OpBalAmt), CSGenDecNos) & " Cr"
                                            End If
                                        ElseIf MyDrOpBalLed > 0 Then
                                            .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed + Math.Abs(OpBalAmt), CSGenDecNos) & " Dr"
                                        Else
                                            .Item("LedTotCol", RowIndex).Value = Format(Math.Abs(OpBalAmt), CSGenDecNos) & " Dr"
                                        End If
                                    Else
                                        If MyDrOpBalLed > 0 Then
                                            .Item("LedTotCol", RowIndex).Value = Format(MyDrOpBalLed, CSGenDecNos) & " Dr"
                                        ElseIf MyCrOpBalLed > 0 Then
                                            .Item("LedTotCol", RowIndex).Value = Format(MyCrOpBalLed, CSGenDecNos) & " Cr"
                                        End If
                                    End If
                                Loop
                            End If
                            drled.Close()
                            drled = Nothing
                        End If
                        ' Steps past this group's last row (the group row itself or its last
                        ' child), so the next group's Rows.Add lands at RowIndex.
                        RowIndex += 1
                    Loop
                End With
            End If
            ' Closed after every group is written, so the totals loop below sees the complete
            ' grid.
            drgrp.Close()
            drgrp = Nothing

            Dim ijk As Integer, TDebitTot, TCreditTot As Decimal
            ' Only group rows hold DebitCol/CreditCol values. Sub-group and ledger rows keep
            ' theirs in GrpTotCol and LedTotCol, so these totals add up the group nets alone.
            For ijk = 0 To DataGridView1.RowCount - 1
                TDebitTot += DataGridView1.Item("DebitCol", ijk).Value
                TCreditTot += DataGridView1.Item("CreditCol", ijk).Value
            Next
            ' GetLabelAlign receives each label with its left edge and width plus the amount, and
            ' returns the text to display.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, TDebitTot)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, TCreditTot)

            ' The gap shows in Label3 when debits are larger or in Label4 when credits are larger,
            ' and Label5 appears with either. Example: debits 12000 and credits 11500 show 500 in
            ' Label3. Equal totals hide all three labels.
            If TDebitTot > TCreditTot Then
                Label3.Visible = True
                Label4.Visible = False
                Label5.Visible = True
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, Math.Abs(TDebitTot - TCreditTot))
            ElseIf TCreditTot > TDebitTot Then
                Label4.Visible = True
                Label3.Visible = False
                Label5.Visible = True
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, Math.Abs(TCreditTot - TDebitTot))
            Else
                Label3.Visible = False
                Label4.Visible = False
                Label5.Visible = False
            End If
        End Using

        Exit Function
ErrTrap:
        ' Resume Next continues at the statement after the one that raised error 13, so processing
        ' goes on with whatever value the target variable already held. Other errors are reported
        ' with their number and description, and the function ends.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)

    End Function

End Class
