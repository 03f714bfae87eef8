' Builds a trial balance up to a given date into DataGridView1, then totals its debit and credit
' columns into the form's labels. Groups come first, in sortno order. Each group row gets a
' closing figure in debitcol or creditcol. Unless TrBalGrpType is "Group", subgroup rows with a
' grptotcol figure follow. Unless it is "SubGroup", ledger rows with a "Dr" or "Cr" figure in
' ledtotcol follow too. A "Cash on Hand" group swaps its opening sides and measures movement from
' the opposite legs of each voucher. The row index i, BalanceIsDR, TotalDr/TotalCr, cmd and dr are
' shared by all three levels.
Imports System.Data.Sqlclient
Imports System.Configuration
Partial Public Class TrialBal
    Inherits Form

    ''' <summary>
    ''' ToDate is inclusive: transactions dated on or before it count. The year comes from CurAcYear
    ''' and the company from MyCompanyID, which must be set before the call. Every run clears the
    ''' grid and rebuilds it from the database.
    ''' </summary>
    Private Sub OldTrialBalance(ByVal ToDate As Date)

        ' Index of the grid row being written. It always equals the index of the row most recently
        ' added, because the grid is cleared first and each Rows.Add appends. Each level
        ' increments it before adding, and the group loop advances it once more at the end of the
        ' group.
        Dim i As Integer = 0
        ' This is True while a Cash on Hand group is listed and False for any other group. Only
        ' the group level sets it, and the ledger rows read it to decide which opening side is
        ' which.
        Dim BalanceIsDR As Boolean = False
        Dim StrSql As String

        ' The connection string is read from application settings under the key
        ' MyConnectionString, and this one connection serves every query below.
        StrSql = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cnn As New SqlConnection(StrSql)

        ' cmd and dr are reused by every level. Each new ExecuteReader replaces dr, so a value
        ' must be read from dr before the next query is assigned to it.
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand

        ' These accumulate the contra-leg debit and credit amounts for Cash on Hand groups and
        ' subgroups. They are set to zero before each such use, so sums from one group never carry
        ' into the next.
        Dim TotalCr As Decimal
        Dim TotalDr As Decimal
        ' Grand totals start at the Decimal default of zero. They are filled only after the grid
        ' is complete, by summing the debit and credit columns of every row.
        Dim GrandTotalCr As Decimal
        Dim GrandTotalDr As Decimal


        ' The Using block disposes the connection when the block ends, whether it ends normally or
        ' through an exception.
        Using cnn
            cnn.Open()
            'Load Data for dgview



            Me.DataGridView1.Rows.Clear()

            ' The inner joins keep only groups that have at least one ledger with a year record
            ' for this year and company. The GROUP BY turns one row per ledger into one row per
            ' group; for example, a group with three such ledgers yields a single row. The ORDER
            ' BY sortno sets the display order.
            Dim cmdGrpMast As New SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) GROUP BY GrpMast.GroupID, GrpMast.SubGroup, grpmast.sortno ORDER BY grpmast.sortno", cnn)
            ' If CurAcYear is Nothing, an empty string is passed instead, so the parameter always
            ' carries a value.
            cmdGrpMast.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmdGrpMast.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim drGrpMast As SqlDataReader = cmdGrpMast.ExecuteReader()

            ' With no groups the grid stays empty, both grand totals stay zero, and the difference
            ' labels end up hidden by the equal-totals branch below.
            If drGrpMast.HasRows Then


                While drGrpMast.Read

                    'Populate datagridview
                    With DataGridView1
                        ' The group row lands at index i, and all three group-level columns below
                        ' are written into it.
                        .Rows.Add()

                        'Group
                        '------
                        .Item("detailscol", i).Value = drGrpMast.Item("subgroup")
                        ' The group's ID is stored with the row in grpidcol, beside the displayed
                        ' subgroup name.
                        .Item("grpidcol", i).Value = drGrpMast.Item("groupid")
                        .Item("detailscol", i).Style.ForeColor = Color.DarkGoldenrod

                        ' Opening sides and movement for this group. They restart at zero for each
                        ' group, so if a query returns no row the figure stays zero and nothing
                        ' from the previous group is reused.
                        Dim CropBal As Decimal = 0
                        Dim DropBal As Decimal = 0

                        Dim BalAmt As Decimal = 0

                        BalanceIsDR = (drGrpMast.Item("subgroup") = "Cash on Hand")

                        '[BALANCES]
                        '----------

                        'At SubGroup Level
                        'find out 1)TotOpBal, 2)TotClBal, 3) Dr/Cr Balance

                        '1) TotOpBal  
                        '------------
                        cmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", cnn)
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd.Parameters.AddWithValue("@GroupID", drGrpMast.Item("GroupID"))
                        ' This reader opens while drGrpMast is still reading, so the connection
                        ' must allow multiple active result sets. SUM over no matching rows still
                        ' returns one row, with NULL, which the IsDBNull test turns into 0.
                        dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                        With dr
                            If .HasRows Then
                                .Read()

                                'When Group has SubGroup Cash on Hand
                                'Show Group opbalance as OpCr ... Earlier it was Dr

                                'SubGroup Cash on Hand
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                    ' Dr-side openings are routed by subgroup name. For Cash on
                                    ' Hand they land in CropBal; for every other group they land
                                    ' in DropBal. For example, Dr openings of 4000 give CropBal
                                    ' 4000 for Cash on Hand and DropBal 4000 for any other group.
                                    If Not IsDBNull(dr.Item("dropbal")) Then
                                        CropBal = dr.Item("dropbal")
                                    Else
                                        CropBal = 0
                                    End If
                                Else
                                    'ALL OTHER GROUPS' NON CASH SUBGRPS
                                    If Not IsDBNull(dr.Item("dropbal")) Then
                                        DropBal = dr.Item("dropbal")
                                    Else
                                        DropBal = 0
                                    End If
                                End If
                            End If
                        End With
                        '-------

                        cmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", cnn)
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd.Parameters.AddWithValue("@GroupID", drGrpMast.Item("GroupID"))
                        ' This is the Cr-side sum, routed the opposite way: into DropBal for Cash
                        ' on Hand and into CropBal otherwise. The two opening variables therefore
                        ' always hold swapped sides for Cash on Hand.
                        dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                        With dr
                            If .HasRows Then
                                .Read()

                                'When Group has SubGroup Cash on Hand
                                'Show Group opbalance as OpCr ... Earlier it was Dr

                                'SubGroup Cash on Hand
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                    If Not IsDBNull(dr.Item("cropbal")) Then
                                        ' For Cash on Hand, Cr openings of 1000 become DropBal
                                        ' 1000 and sit against the Dr openings held in CropBal.
                                        DropBal = dr.Item("cropbal")
                                    Else
                                        DropBal = 0
                                    End If
                                Else
                                    If Not IsDBNull(dr.Item("cropbal")) Then
                                        CropBal = dr.Item("cropbal")
                                    Else
                                        CropBal = 0
                                    End If
                                End If
                            End If
                        End With
                        '-------


                        '2) TotClBal  
                        '-----------
                        If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                            ' The contra-leg sums are cleared here so that only this group's
                            ' vouchers feed BalAmt.
                            TotalCr = 0
                            TotalDr = 0

                            ' This selects every transaction row of the group's ledgers up to
                            ' ToDate for this year and company. Each row is then used only to find
                            ' the other legs of its voucher.
                            cmd = New SqlCommand("SELECT * FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID " & _
                                                 "INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                 "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate " & _
                                                 "and transdata.Year =@Year AND LedgerMast.CompID =@CompID", cnn)
                            cmd.Parameters.AddWithValue("@GroupID", drGrpMast.Item("groupid"))
                            ' ToDate is sent as MM/dd/yyyy text, so the server's conversion must
                            ' read the month first when it compares the text with transdata.date.
                            ' The same applies to every date parameter below.
                            cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                            ' This reader stays open while the nested contra-leg reader runs for
                            ' each of its rows.
                            dr = cmd.ExecuteReader

                            If dr.HasRows Then

                                ' For each cash transaction row, the loop looks up the rest of its
                                ' voucher and adds those legs' amounts, rather than the cash row's
                                ' own amounts.
                                Do While dr.Read
                                    Dim CmdLed As SqlCommand
                                    Dim DrLed As SqlDataReader
                                    Dim OppSql As String


                                    ' "Dr" and "To" count as the same side. The two query texts
                                    ' filter the same way and differ only in column order and sort
                                    ' order; values are read by name, so both give the same sums.
                                    If dr.Item("drcr") = "Dr" Or dr.Item("drcr") = "To" Then
                                        'Current Transaction Account...                           ...Credited 
                                        OppSql = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        'Opposite Transaction Work...                                         ...Debitted
                                        OppSql = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If

                                    CmdLed = New SqlCommand(OppSql, cnn)
                                    ' The legs that belong to the same voucher share entryrefno
                                    ' and vouchertype with this row. drcr <> @DrCr keeps only the
                                    ' legs marked differently from it, that is, the contra legs.
                                    CmdLed.Parameters.AddWithValue("@DrCr", dr.Item("drcr"))
                                    CmdLed.Parameters.AddWithValue("@EntryRefNo", dr.Item("entryrefno"))
                                    CmdLed.Parameters.AddWithValue("@VoucherType", dr.Item("vouchertype"))
                                    CmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    CmdLed.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                    ' DrLed is a third reader open at the same time as drGrpMast
                                    ' and dr on the one connection.
                                    DrLed = CmdLed.ExecuteReader


                                    If DrLed.HasRows Then

                                        Do While DrLed.Read
                                            ' Only positive amounts are added, and each column
                                            ' goes to its own total. A contra leg with debit 0 and
                                            ' credit 500 adds 500 to TotalCr and nothing to
                                            ' TotalDr.
                                            If DrLed.Item("debit") > 0 Then
                                                TotalDr = TotalDr + DrLed.Item("debit")
                                            End If
                                            If DrLed.Item("credit") > 0 Then
                                                TotalCr = TotalCr + DrLed.Item("credit")
                                            End If
                                        Loop

                                    End If

                                Loop

                                ' Movement is the net of the contra legs. For example, contra
                                ' credits 800 and contra debits 200 give BalAmt 600. If the group
                                ' has no transactions, this line is skipped and BalAmt stays 0.
                                BalAmt = TotalCr - TotalDr

                            End If
                        Else

                            ' For any group other than Cash on Hand, movement is SUM(credit -
                            ' debit) over the group's ledgers. Because one group ID is filtered,
                            ' the GROUP BY gives at most one row. For example, credits 7000 and
                            ' debits 5000 give 2000.
                            cmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT " & _
                                                 "FROM TransData INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID " & _
                                                 "INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                 "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate " & _
                                                 "and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", cnn)
                            cmd.Parameters.AddWithValue("@GroupID", drGrpMast.Item("groupid"))
                            cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                            ' If no transactions match, the GROUP BY returns no row at all,
                            ' HasRows is False, and BalAmt keeps its 0.
                            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                            With dr
                                If .HasRows Then
                                    .Read()
                                    BalAmt = dr.Item("balamt")
                                End If
                            End With

                        End If

                        '3) Dr/Cr Balance
                        '----------------

                        'BEGIN----------------------

                        'case1.1: Suppose Transaction increase DrBalance
                        If BalAmt > 0 Then

                            'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                            If BalAmt + CropBal > DropBal Then
                                'set cl balance as cldr = cltot-opdr e.g 7000-4000 = 3000
                                'show cldr
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then

                                    ' The branches below all reduce to net = CropBal - DropBal +
                                    ' BalAmt. For any group other than Cash on Hand, a positive
                                    ' net goes to creditcol and a negative net goes to debitcol as
                                    ' its magnitude. For Cash on Hand the columns are exchanged. A
                                    ' zero net writes nothing. BalanceIsDR is set again in each
                                    ' branch to the value it got when the group row began.
                                    BalanceIsDR = True

                                    ' For a Cash on Hand group, take CropBal 4000 (Dr openings),
                                    ' DropBal 0 and BalAmt 1000. Then 1000 + 4000 > 0, so debitcol
                                    ' gets 5000.
                                    .Item("debitcol", i).Value = Format((CropBal + BalAmt) - DropBal, CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod

                                Else
                                    BalanceIsDR = False

                                    ' For any other group, take BalAmt 5000, CropBal 1000 and
                                    ' DropBal 4000. Then 6000 > 4000, so creditcol gets 2000.
                                    .Item("creditcol", i).Value = Format((CropBal + BalAmt) - DropBal, CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod

                                End If


                                'case2: or opdr is greater than (cropbal+balamt) = (5000-(5000+2000))   e.g 4000 < 5000+2000 ifso then
                            ElseIf DropBal > BalAmt + CropBal Then
                                'set cl balance as cldr = tot-opdr  e.g. 7000-4000
                                'show cldr
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then

                                    ' This branch is reached when the openings outweigh a positive
                                    ' movement. For Cash on Hand, DropBal 3000 with CropBal 500
                                    ' and BalAmt 1000 puts 1500 in creditcol.
                                    .Item("creditcol", i).Value = Format(DropBal - (BalAmt + CropBal), CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod

                                    BalanceIsDR = True
                                Else

                                    ' For any other group, BalAmt 1000, CropBal 500 and DropBal
                                    ' 4000 give 4000 > 1500, so debitcol gets 2500. If both sides
                                    ' are equal, neither branch runs and the row shows no amount.
                                    .Item("debitcol", i).Value = Format(DropBal - (BalAmt + CropBal), CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod

                                    BalanceIsDR = False
                                End If

                            End If
                            'END----------------
                            '|| ||
                            'case2.1: Suppose Transaction increase CrBalance
                        ElseIf BalAmt < 0 Then
                            'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then

                            If Math.Abs(BalAmt) + DropBal > CropBal Then
                                'show ABALAMT as cldr = (-2000+5000)-4000 = 1000
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                    BalanceIsDR = True

                                    ' For Cash on Hand, a negative BalAmt of -2000 with DropBal
                                    ' 1000 and CropBal 500 gives 3000 - 500, so creditcol gets
                                    ' 2500.
                                    .Item("creditcol", i).Value = Format((Math.Abs(BalAmt) + DropBal) - CropBal, CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod

                                Else
                                    BalanceIsDR = False

                                    ' For any other group, BalAmt -2000, DropBal 4000 and CropBal
                                    ' 1000 give 6000 - 1000, so debitcol gets 5000.
                                    .Item("debitcol", i).Value = Format((Math.Abs(BalAmt) + DropBal) - CropBal, CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod
                                End If

                                'case2: or opdr is greater than (cropbal+balamt) = (5000-(5000+2000))   e.g 4000 < 5000+2000 ifso then
                            ElseIf CropBal > DropBal + Math.Abs(BalAmt) Then
                                'show ABS(balamt) as CLCR = 8000-(4000+2000) = 2000
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then

                                    BalanceIsDR = True

                                    ' For Cash on Hand, CropBal 3000 against DropBal 500 and
                                    ' BalAmt -1000 gives 3000 - 1500, so debitcol gets 1500.
                                    .Item("debitcol", i).Value = Format(CropBal - (Math.Abs(BalAmt) + DropBal), CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod
                                Else

                                    BalanceIsDR = False

                                    ' For any other group, the same figures put 1500 in creditcol.
                                    .Item("creditcol", i).Value = Format(CropBal - (Math.Abs(BalAmt) + DropBal), CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod
                                End If

                            End If
                        Else  'very special case when both at SubGroup Level [OP] and [BALANCE] are Equal
                            ' With no movement only the openings decide the balance. For example,
                            ' DropBal 4000 and CropBal 1000 give 3000. Equal openings write
                            ' nothing, and BalanceIsDR then keeps the value set for this group.
                            If DropBal > CropBal Then
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then

                                    BalanceIsDR = True

                                    ' For Cash on Hand, the larger DropBal goes to creditcol, so
                                    ' DropBal 2500 and CropBal 1000 show 1500.
                                    .Item("creditcol", i).Value = Format(DropBal - CropBal, CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod
                                Else

                                    BalanceIsDR = False

                                    ' For any other group, the larger DropBal goes to debitcol.
                                    .Item("debitcol", i).Value = Format(DropBal - CropBal, CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod

                                End If

                            ElseIf DropBal < CropBal Then
                                If drGrpMast.Item("subgroup") = "Cash on Hand" Then

                                    BalanceIsDR = True

                                    ' For Cash on Hand, the larger CropBal goes to debitcol.
                                    .Item("debitcol", i).Value = Format(CropBal - DropBal, CSGenDecNos)
                                    .Item("debitcol", i).Style.ForeColor = Color.DarkGoldenrod

                                Else

                                    BalanceIsDR = False

                                    ' For any other group, DropBal 800 and CropBal 2000 put 1200
                                    ' in creditcol.
                                    .Item("creditcol", i).Value = Format(CropBal - DropBal, CSGenDecNos)
                                    .Item("creditcol", i).Style.ForeColor = Color.DarkGoldenrod

                                End If

                            End If
                        End If
                        'End Of [BALANCES]

                        If TrBalGrpType <> "Group" Then

                            'open SUBGROUPS heading
                            'SubGrp Mast
                            cmd = New SqlCommand("SELECT GrpMast.GroupID, GrpMast.GroupName FROM GrpMast " & _
                                                 "INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                 "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                                 "WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID " & _
                                                 "AND LedgerMastYear.Year =@Year AND LedgerMast.CompID = @CompID " & _
                                                 "GROUP BY GrpMast.GroupID, GrpMast.GroupName", cnn)
                            ' The filter uses both the group's SubGroup value and its own GroupID,
                            ' so every row returned carries the same group ID as the parent row.
                            ' The subgroup figures below are computed over that same ID.
                            cmd.Parameters.AddWithValue("@SubGroup", drGrpMast.Item("SubGroup"))
                            cmd.Parameters.AddWithValue("@GroupID", drGrpMast.Item("GroupID"))
                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' drSubGrp stays open while the subgroup's opening, movement and
                            ' ledger queries run inside its loop.
                            Dim drSubGrp As SqlDataReader = cmd.ExecuteReader()

                            If drSubGrp.HasRows Then
                                Dim cmdLedgers As SqlCommand
                                Dim drLedgers As SqlDataReader

                                While drSubGrp.Read

                                    ' Rows with a GroupName get a subgroup row of their own with
                                    ' ledgers under it. Rows without one skip to the Else branch,
                                    ' which lists the ledgers straight under the group row.
                                    If Not IsDBNull(drSubGrp.Item("groupname")) Then
                                        'Populate datagridview
                                        With DataGridView1
                                            ' i is incremented before Rows.Add, so it points at
                                            ' the new subgroup row rather than at the group row
                                            ' written above.
                                            i = i + 1
                                            .Rows.Add()

                                            'Group
                                            '------
                                            .Item("detailscol", i).Value = CurBalance.Replicate(" ", 5) & drSubGrp.Item("groupname")
                                            ' The subgroup name is shown indented by the prefix
                                            ' and in blue, and its ID goes into grpidcol.
                                            .Item("detailscol", i).Style.ForeColor = Color.Blue
                                            .Item("grpidcol", i).Value = drSubGrp.Item("groupid")
                                            ' The flag is stored as the text "False" here and
                                            ' "True" on ledger rows, not as a Boolean.
                                            .Item("IsLedgerRow", i).Value = "False"

                                            ' These mirror the group-level opening and movement
                                            ' variables for this subgroup, and are reset for each
                                            ' subgroup row.
                                            Dim SubCropBal As Decimal = 0
                                            Dim SubDropBal As Decimal = 0

                                            Dim SubBalAmt As Decimal = 0

                                            '[BALANCES]
                                            '----------

                                            'At SubGroup Level
                                            'find out 1)TotOpBal, 2)TotClBal, 3) Dr/Cr Balance

                                            '1) TotOpBal  
                                            '------------
                                            cmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", cnn)
                                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            ' The ID comes from drSubGrp, which the filter above
                                            ' makes equal to the parent group's ID.
                                            cmd.Parameters.AddWithValue("@GroupID", drSubGrp.Item("GroupID"))
                                            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                                            With dr
                                                If .HasRows Then
                                                    .Read()

                                                    'When Group has SubGroup Cash on Hand
                                                    'Show Group opbalance as OpCr ... Earlier it was Dr

                                                    'SubGroup Cash on Hand
                                                    If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                                        ' The Cash on Hand test reads the parent row's
                                                        ' subgroup name, so the same opening-side swap as at
                                                        ' group level applies.
                                                        If Not IsDBNull(dr.Item("dropbal")) Then
                                                            SubCropBal = dr.Item("dropbal")
                                                        Else
                                                            SubCropBal = 0
                                                        End If
                                                    Else
                                                        'ALL OTHER GROUPS' NON CASH SUBGRPS
                                                        If Not IsDBNull(dr.Item("dropbal")) Then
                                                            SubDropBal = dr.Item("dropbal")
                                                        Else
                                                            SubDropBal = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            '-------


                                            cmd = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", cnn)
                                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            cmd.Parameters.AddWithValue("@GroupID", drSubGrp.Item("GroupID"))
                                            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                                            With dr
                                                If .HasRows Then
                                                    .Read()

                                                    'When Group has SubGroup Cash on Hand
                                                    'Show Group opbalance as OpCr ... Earlier it was Dr

                                                    'SubGroup Cash on Hand
                                                    If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                                        If Not IsDBNull(dr.Item("cropbal")) Then
                                                            ' For Cash on Hand, the Cr-side sum goes into
                                                            ' SubDropBal, mirroring the group level.
                                                            SubDropBal = dr.Item("cropbal")
                                                        Else
                                                            SubDropBal = 0
                                                        End If
                                                    Else
                                                        If Not IsDBNull(dr.Item("cropbal")) Then
                                                            SubCropBal = dr.Item("cropbal")
                                                        Else
                                                            SubCropBal = 0
                                                        End If
                                                    End If
                                                End If
                                            End With
                                            '-------


                                            '2) TotClBal  
                                            '-----------

                                            If drGrpMast.Item("subgroup") = "Cash on Hand" Then
                                                ' The contra-leg totals are cleared again, because
                                                ' the group-level pass has already added this
                                                ' group's vouchers into them.
                                                TotalDr = 0
                                                TotalCr = 0

                                                cmd = New SqlCommand("SELECT * FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID " & _
                                                                     "INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                                     "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate " & _
                                                                     "and transdata.Year =@Year AND LedgerMast.CompID =@CompID", cnn)
                                                ' The same contra-leg walk as at group level is run,
                                                ' using the subgroup's ID.
                                                cmd.Parameters.AddWithValue("@GroupID", drSubGrp.Item("groupid"))
                                                cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                                                dr = cmd.ExecuteReader

                                                If dr.HasRows Then

                                                    Do While dr.Read
                                                        Dim CmdLed As SqlCommand
                                                        Dim DrLed As SqlDataReader
                                                        Dim OppSql As String


                                                        If dr.Item("drcr") = "Dr" Or dr.Item("drcr") = "To" Then
                                                            'Current Transaction Account...                           ...Credited 
                                                            OppSql = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                        Else
                                                            'Opposite Transaction Work...                                         ...Debitted
                                                            OppSql = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                        End If

                                                        CmdLed = New SqlCommand(OppSql, cnn)
                                                        CmdLed.Parameters.AddWithValue("@DrCr", dr.Item("drcr"))
                                                        CmdLed.Parameters.AddWithValue("@EntryRefNo", dr.Item("entryrefno"))
                                                        CmdLed.Parameters.AddWithValue("@VoucherType", dr.Item("vouchertype"))
                                                        CmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                        CmdLed.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                        DrLed = CmdLed.ExecuteReader


                                                        If DrLed.HasRows Then

                                                            Do While DrLed.Read
                                                                If DrLed.Item("debit") > 0 Then
                                                                    TotalDr = TotalDr + DrLed.Item("debit")
                                                                End If
                                                                If DrLed.Item("credit") > 0 Then
                                                                    TotalCr = TotalCr + DrLed.Item("credit")
                                                                End If
                                                            Loop

                                                        End If

                                                    Loop

                                                    ' For example, contra credits 800 and contra debits
                                                    ' 200 give SubBalAmt 600. With no transactions the
                                                    ' line is skipped and SubBalAmt stays 0.
                                                    SubBalAmt = TotalCr - TotalDr

                                                End If
                                            Else

                                                ' This is the same grouped SUM(credit - debit) as at
                                                ' group level: at most one row, and no row when
                                                ' nothing matches.
                                                cmd = New SqlCommand("SELECT SUM(TransData.Credit - TransData.Debit) AS BALAMT " & _
                                                                    "FROM TransData INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID " & _
                                                                    "INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                                    "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate " & _
                                                                    "and transdata.Year =@Year AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", cnn)
                                                cmd.Parameters.AddWithValue("@GroupID", drSubGrp.Item("groupid"))
                                                cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                                                dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                                                With dr
                                                    If .HasRows Then
                                                        .Read()
                                                        ' A NULL sum is read as 0 here.
                                                        If Not IsDBNull(dr.Item("balamt")) Then
                                                            SubBalAmt = dr.Item("balamt")
                                                        Else
                                                            SubBalAmt = 0
                                                        End If
                                                    End If
                                                End With
                                            End If

                                            '3) Dr/Cr Balance
                                            '----------------

                                            'BEGIN----------------------

                                            'case1.1: Suppose Transaction increase DrBalance
                                            If SubBalAmt > 0 Then

                                                'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                                                If SubBalAmt + SubCropBal > SubDropBal Then
                                                    'set cl balance as cldr = cltot-opdr e.g 7000-4000 = 3000
                                                    'show cldr
                                                    .Item("grptotcol", i).Value = Format((SubCropBal + SubBalAmt) - SubDropBal, CSGenDecNos)
                                                    ' Subgroup figures are written to grptotcol as the
                                                    ' magnitude of SubCropBal - SubDropBal + SubBalAmt,
                                                    ' with no side marker. For example, SubBalAmt 5000,
                                                    ' SubCropBal 1000 and SubDropBal 4000 give 2000.
                                                    .Item("grptotcol", i).Style.ForeColor = Color.Blue

                                                    'case2: or opdr is greater than (cropbal+balamt) = (5000-(5000+2000))   e.g 4000 < 5000+2000 ifso then
                                                ElseIf SubDropBal > SubCropBal + SubBalAmt Then
                                                    'set cl balance as cldr = tot-opdr  e.g. 7000-4000
                                                    'show cldr

                                                    .Item("grptotcol", i).Value = Format(SubDropBal - (SubBalAmt + SubCropBal), CSGenDecNos)
                                                    ' SubBalAmt 1000, SubCropBal 500 and SubDropBal 4000
                                                    ' give 2500. When both sides are equal, nothing is
                                                    ' written.
                                                    .Item("grptotcol", i).Style.ForeColor = Color.Blue


                                                End If
                                                'END----------------
                                                '|| ||
                                                'case2.1: Suppose Transaction increase CrBalance
                                            ElseIf SubBalAmt < 0 Then
                                                'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then

                                                If Math.Abs(SubBalAmt) + SubDropBal > SubCropBal Then
                                                    'show ABALAMT as cldr = (-2000+5000)-4000 = 1000

                                                    .Item("grptotcol", i).Value = Format((Math.Abs(SubBalAmt) + SubDropBal) - SubCropBal, CSGenDecNos)
                                                    ' SubBalAmt -2000, SubDropBal 4000 and SubCropBal
                                                    ' 1000 give 6000 - 1000 = 5000.
                                                    .Item("grptotcol", i).Style.ForeColor = Color.DarkGoldenrod

                                                    'case2: or opdr is greater than (cropbal+balamt) = (5000-(5000+2000))   e.g 4000 < 5000+2000 ifso then
                                                ElseIf SubCropBal > SubDropBal + Math.Abs(SubBalAmt) Then
                                                    'show ABS(balamt) as CLCR = 8000-(4000+2000) = 2000

                                                    .Item("grptotcol", i).Value = Format(SubCropBal - (Math.Abs(SubBalAmt) + SubDropBal), CSGenDecNos)
                                                    ' SubCropBal 3000 against SubDropBal 500 and
                                                    ' SubBalAmt -1000 gives 1500.
                                                    .Item("grptotcol", i).Style.ForeColor = Color.Blue

                                                End If
                                            Else  'very special case when both at SubGroup Level [OP] and [BALANCE] are Equal
                                                If SubDropBal > SubCropBal Then

                                                    ' With no movement, the difference of the openings
                                                    ' is shown, for example 2500 - 1000 = 1500.
                                                    .Item("grptotcol", i).Value = Format(SubDropBal - SubCropBal, CSGenDecNos)
                                                    .Item("grptotcol", i).Style.ForeColor = Color.Blue

                                                ElseIf SubDropBal < SubCropBal Then

                                                    ' SubDropBal 800 and SubCropBal 2000 show 1200.
                                                    ' Equal openings leave the cell empty.
                                                    .Item("grptotcol", i).Value = Format(SubCropBal - SubDropBal, CSGenDecNos)
                                                    .Item("grptotcol", i).Style.ForeColor = Color.Blue

                                                End If

                                            End If
                                            'End Of [BALANCES]

                                            If TrBalGrpType <> "SubGroup" Then

                                                'Ledgers under SubGroups
                                                'Ledger Mast
                                                cmdLedgers = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", cnn)
                                                ' Ledgers are selected by the parent group's ID. The
                                                ' GROUP BY over every selected column collapses
                                                ' identical rows, so each ledger-year combination is
                                                ' listed once.
                                                cmdLedgers.Parameters.AddWithValue("@GroupID", drGrpMast.Item("GroupID"))
                                                cmdLedgers.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                cmdLedgers.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                ' drLedgers is another reader held open while each
                                                ' ledger's own queries run.
                                                drLedgers = cmdLedgers.ExecuteReader()

                                                If drLedgers.HasRows Then

                                                    While drLedgers.Read

                                                        'Populate datagridview
                                                        i = i + 1
                                                        .Rows.Add()

                                                        'Ledger
                                                        '------
                                                        .Item("detailscol", i).Value = CurBalance.Replicate(" ", 10) & drLedgers.Item("ledgername")
                                                        ' The ledger ID goes into ledidcol, and the row is
                                                        ' indented further than the subgroup row.
                                                        .Item("ledidcol", i).Value = drLedgers.Item("ledgerid")
                                                        ' This marks the row as a ledger row, as opposed to
                                                        ' the "False" written on subgroup rows.
                                                        .Item("IsLedgerRow", i).Value = "True"


                                                        'BEGIN-----------------------
                                                        Dim CldrAmt As Decimal = 0, ClcrAmt As Decimal = 0, BalAmt2 As Decimal = 0


                                                        ' The opening is placed on one side according to
                                                        ' BalanceIsDR, which the group level set. Outside
                                                        ' Cash on Hand, a Dr opening of 4000 becomes CldrAmt
                                                        ' 4000. An opening whose DrCr is neither "Dr" nor
                                                        ' "Cr" leaves both at 0.
                                                        If Not BalanceIsDR Then 'Suppose at subgrp level e.g for cashonhand sub group CrBalance has principle amount

                                                            If drLedgers.Item("DrCr") = "Dr" Then

                                                                CldrAmt = drLedgers.Item("opbalance")
                                                                ClcrAmt = 0

                                                            ElseIf drLedgers.Item("DrCr") = "Cr" Then

                                                                CldrAmt = 0
                                                                ClcrAmt = drLedgers.Item("opbalance")

                                                            End If

                                                        Else 'Suppose at subgrp level e.g for cashonhand sub group DrBalance has principle amount

                                                            ' Inside Cash on Hand the sides are exchanged: a Cr
                                                            ' opening fills CldrAmt and a Dr opening fills
                                                            ' ClcrAmt. With no movement, a Dr opening of 4000 is
                                                            ' therefore shown as "4000 Cr".
                                                            If drLedgers.Item("DrCr") = "Cr" Then

                                                                CldrAmt = drLedgers.Item("opbalance")
                                                                ClcrAmt = 0

                                                            ElseIf drLedgers.Item("DrCr") = "Dr" Then

                                                                CldrAmt = 0
                                                                ClcrAmt = drLedgers.Item("opbalance")

                                                            End If

                                                        End If

                                                        '------------------------------
                                                        'find out 1)TotOpBal, 2)TotClBal, 3) Dr/Cr Balance

                                                        '2) TotClBal  


                                                        If BalanceIsDR Then

                                                            ' These are declared inside the ledger loop, so each
                                                            ' ledger starts with fresh totals.
                                                            Dim DrLedTrans As SqlDataReader
                                                            Dim CmdLedTrans As SqlCommand
                                                            Dim LedTotalDr, LedTotalCr As Decimal
                                                            Dim LedSql As String

                                                            LedTotalDr = 0
                                                            LedTotalCr = 0

                                                            ' Only this ledger's transaction rows up to ToDate
                                                            ' are taken. Each row is used to find its voucher's
                                                            ' contra legs, as at group level.
                                                            LedSql = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"
                                                            CmdLedTrans = New SqlCommand(LedSql, cnn)
                                                            CmdLedTrans.Parameters.AddWithValue("@LedgerID", drLedgers.Item("ledgerid"))
                                                            CmdLedTrans.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                            CmdLedTrans.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                            CmdLedTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                            DrLedTrans = CmdLedTrans.ExecuteReader

                                                            If DrLedTrans.HasRows Then
                                                                Do While DrLedTrans.Read

                                                                    Dim CmdLed As SqlCommand
                                                                    Dim DrLed As SqlDataReader
                                                                    Dim OppSql As String


                                                                    ' "Dr" and "To" again choose the same query variant.
                                                                    ' The sums do not depend on which variant runs.
                                                                    If DrLedTrans.Item("drcr") = "Dr" Or DrLedTrans.Item("drcr") = "To" Then
                                                                        'Current Transaction Account...                           ...Credited 
                                                                        OppSql = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                    Else
                                                                        'Opposite Transaction Work...                                         ...Debitted
                                                                        OppSql = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                    End If

                                                                    CmdLed = New SqlCommand(OppSql, cnn)
                                                                    ' The voucher is matched on drcr, entryrefno and
                                                                    ' vouchertype copied from this ledger's transaction
                                                                    ' row.
                                                                    CmdLed.Parameters.AddWithValue("@DrCr", DrLedTrans.Item("drcr"))
                                                                    CmdLed.Parameters.AddWithValue("@EntryRefNo", DrLedTrans.Item("entryrefno"))
                                                                    CmdLed.Parameters.AddWithValue("@VoucherType", DrLedTrans.Item("vouchertype"))
                                                                    CmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                    CmdLed.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                                    DrLed = CmdLed.ExecuteReader


                                                                    If DrLed.HasRows Then

                                                                        Do While DrLed.Read
                                                                            ' Only positive amounts are added; for example, a
                                                                            ' contra leg with credit 300 adds 300 to LedTotalCr.
                                                                            If DrLed.Item("debit") > 0 Then
                                                                                LedTotalDr = LedTotalDr + DrLed.Item("debit")
                                                                            End If
                                                                            If DrLed.Item("credit") > 0 Then
                                                                                LedTotalCr = LedTotalCr + DrLed.Item("credit")
                                                                            End If
                                                                        Loop

                                                                    End If

                                                                Loop

                                                                ' For example, contra credits 1200 and contra debits
                                                                ' 200 give BalAmt2 1000. A ledger with no
                                                                ' transactions keeps 0.
                                                                BalAmt2 = (LedTotalCr - LedTotalDr)


                                                            End If

                                                        Else

                                                            ' Without a GROUP BY this SUM always returns exactly
                                                            ' one row, which holds NULL when the ledger has no
                                                            ' transactions.
                                                            cmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT " & _
                                                                    "FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate " & _
                                                                    "and transdata.Year =@Year AND TransData.CompID =@CompID", cnn)
                                                            cmd.Parameters.AddWithValue("@LedgerID", drLedgers.Item("ledgerid"))
                                                            cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                                                            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                                                            With dr
                                                                If .HasRows Then
                                                                    .Read()
                                                                    ' A NULL sum is read as 0, so a ledger with no
                                                                    ' movement falls through to the zero-movement branch
                                                                    ' below.
                                                                    If Not IsDBNull(dr.Item("balamt")) Then
                                                                        BalAmt2 = dr.Item("balamt")
                                                                    Else
                                                                        BalAmt2 = 0
                                                                    End If
                                                                End If
                                                            End With
                                                        End If

                                                        '3) Dr/Cr Balance
                                                        '----------------

                                                        'BEGIN----------------------

                                                        'case1.1: Suppose Transaction increase DrBalance
                                                        If BalAmt2 > 0 Then

                                                            'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                                                            If ClcrAmt > 0 Then
                                                                ' Every ledger case reduces to net = ClcrAmt -
                                                                ' CldrAmt + BalAmt2: a positive net is shown with "
                                                                ' Cr" and a negative net as its magnitude with "
                                                                ' Dr". Here ClcrAmt 3000 and BalAmt2 500 give "3500
                                                                ' Cr".
                                                                .Item("ledtotcol", i).Value = Format(ClcrAmt + BalAmt2, CSGenDecNos) & " Cr"
                                                            ElseIf CldrAmt > 0 Then
                                                                ' With a Dr opening, the movement is compared with
                                                                ' it. CldrAmt 4000 and BalAmt2 6000 give "2000 Cr".
                                                                ' If the two are equal, nothing is written.
                                                                If BalAmt2 > CldrAmt Then
                                                                    'set cl balance as cldr = cltot-opdr e.g 7000-4000 = 3000
                                                                    'show cldr
                                                                    .Item("ledtotcol", i).Value = Format(BalAmt2 - CldrAmt, CSGenDecNos) & " Cr"
                                                                ElseIf BalAmt2 < CldrAmt Then
                                                                    ' CldrAmt 4000 and BalAmt2 1500 give "2500 Dr".
                                                                    .Item("ledtotcol", i).Value = Format(CldrAmt - BalAmt2, CSGenDecNos) & " Dr"
                                                                End If
                                                            Else
                                                                'no Dr Balance but has only Cr bal (i.e BalAmt2 > 0)
                                                                .Item("ledtotcol", i).Value = Format(BalAmt2, CSGenDecNos) & " Cr"
                                                            End If

                                                            'END----------------
                                                            '|| ||
                                                            'case2.1: Suppose Transaction increase CrBalance
                                                        ElseIf BalAmt2 < 0 Then


                                                            'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                                                            If ClcrAmt > 0 Then

                                                                ' With a Cr opening and a negative movement, the
                                                                ' larger side wins. ClcrAmt 500 and BalAmt2 -2000
                                                                ' give "1500 Dr".
                                                                If Math.Abs(BalAmt2) > ClcrAmt Then

                                                                    .Item("ledtotcol", i).Value = Format(Math.Abs(BalAmt2) - ClcrAmt, CSGenDecNos) & " Dr"
                                                                ElseIf Math.Abs(BalAmt2) < ClcrAmt Then

                                                                    ' ClcrAmt 3000 and BalAmt2 -2000 give "1000 Cr".
                                                                    ' Equal magnitudes write nothing.
                                                                    .Item("ledtotcol", i).Value = Format(ClcrAmt - Math.Abs(BalAmt2), CSGenDecNos) & " Cr"
                                                                End If

                                                            ElseIf CldrAmt > 0 Then

                                                                ' A Dr opening and a negative movement add up:
                                                                ' CldrAmt 4000 and BalAmt2 -2000 give "6000 Dr".
                                                                .Item("ledtotcol", i).Value = Format(CldrAmt + Math.Abs(BalAmt2), CSGenDecNos) & " Dr"

                                                            Else 'no amount so abs. only i.e DR BALANCE
                                                                ' With no opening on either side, BalAmt2 -700 shows
                                                                ' "700 Dr".
                                                                .Item("ledtotcol", i).Value = Format(Math.Abs(BalAmt2), CSGenDecNos) & " Dr"

                                                            End If

                                                        Else  'very special case when both at SubGroup Level [OP] and [BALANCE] are Equal
                                                            'When BalAmt2=0 then either Dr Or Cr but not both
                                                            If CldrAmt > 0 Then

                                                                ' With no movement only the opening shows, for
                                                                ' example "4000 Dr". At most one of CldrAmt and
                                                                ' ClcrAmt is non-zero, so at most one branch can
                                                                ' apply.
                                                                .Item("ledtotcol", i).Value = Format(CldrAmt, CSGenDecNos) & " Dr"

                                                            ElseIf ClcrAmt > 0 Then

                                                                ' A ledger with neither an opening nor movement
                                                                ' leaves ledtotcol empty.
                                                                .Item("ledtotcol", i).Value = Format(ClcrAmt, CSGenDecNos) & " Cr"

                                                            End If

                                                        End If
                                                        'End of [LedgerTotalCol]


                                                        'End of [BALANCES]
                                                    End While


                                                End If
                                            End If

                                        End With


                                    Else

                                        'For such case where subgroup doesnt have a group name e.g For ex. BankOD & Cc Account has only SubGroup
                                        'In this cases we must show directly its ledgers under them

                                        If TrBalGrpType <> "SubGroup" Then
                                            'Ledgers under SubGroups
                                            'Ledger Mast
                                            Dim CmdGrpLedgers As SqlCommand
                                            Dim DrGrpLedgers As SqlDataReader

                                            ' This is the same ledger query as in the subgroup
                                            ' listing, run for the group's ID when the subgroup
                                            ' row has no GroupName.
                                            CmdGrpLedgers = New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", cnn)
                                            CmdGrpLedgers.Parameters.AddWithValue("@GroupID", drGrpMast.Item("GroupID"))
                                            CmdGrpLedgers.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                            CmdGrpLedgers.Parameters.AddWithValue("@CompID", MyCompanyID)
                                            ' DrGrpLedgers stays open while each ledger's
                                            ' transaction queries run.
                                            DrGrpLedgers = CmdGrpLedgers.ExecuteReader()

                                            If DrGrpLedgers.HasRows Then

                                                While DrGrpLedgers.Read

                                                    'Populate datagridview
                                                    i = i + 1
                                                    ' i is incremented first, so the ledger row follows
                                                    ' the last row written for this group.
                                                    .Rows.Add()

                                                    'Ledger
                                                    '------
                                                    .Item("detailscol", i).Value = CurBalance.Replicate(" ", 10) & DrGrpLedgers.Item("ledgername")
                                                    ' The ledger ID goes into ledidcol, and IsLedgerRow
                                                    ' is set to "True", as in the subgroup listing.
                                                    .Item("ledidcol", i).Value = DrGrpLedgers.Item("ledgerid")
                                                    .Item("IsLedgerRow", i).Value = "True"


                                                    'BEGIN-----------------------
                                                    Dim CldrAmt As Decimal = 0, ClcrAmt As Decimal = 0, BalAmt2 As Decimal = 0


                                                    ' The opening-side mapping is the same as in the
                                                    ' subgroup listing: the normal mapping when
                                                    ' BalanceIsDR is False.
                                                    If Not BalanceIsDR Then 'Suppose at subgrp level e.g for cashonhand sub group CrBalance has principle amount

                                                        If DrGrpLedgers.Item("DrCr") = "Dr" Then

                                                            CldrAmt = DrGrpLedgers.Item("opbalance")
                                                            ClcrAmt = 0

                                                        ElseIf DrGrpLedgers.Item("DrCr") = "Cr" Then

                                                            CldrAmt = 0
                                                            ClcrAmt = DrGrpLedgers.Item("opbalance")

                                                        End If

                                                    Else 'Suppose at subgrp level e.g for cashonhand sub group DrBalance has principle amount

                                                        ' The mapping is swapped for Cash on Hand, so a Cr
                                                        ' opening fills CldrAmt.
                                                        If DrGrpLedgers.Item("DrCr") = "Cr" Then

                                                            CldrAmt = DrGrpLedgers.Item("opbalance")
                                                            ClcrAmt = 0

                                                        ElseIf DrGrpLedgers.Item("DrCr") = "Dr" Then

                                                            CldrAmt = 0
                                                            ClcrAmt = DrGrpLedgers.Item("opbalance")

                                                        End If

                                                    End If

                                                    '------------------------------
                                                    'find out 1)TotOpBal, 2)TotClBal, 3) Dr/Cr Balance

                                                    '2) TotClBal  


                                                    If BalanceIsDR Then

                                                        ' These are fresh per ledger, and the totals are
                                                        ' reset just below.
                                                        Dim DrLedTrans As SqlDataReader
                                                        Dim CmdLedTrans As SqlCommand
                                                        Dim LedTotalDr, LedTotalCr As Decimal
                                                        Dim LedSql As String

                                                        LedTotalDr = 0
                                                        LedTotalCr = 0

                                                        ' The ledger's own transaction rows drive the
                                                        ' contra-leg lookups, the same way as in the
                                                        ' subgroup listing.
                                                        LedSql = "SELECT * FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year AND TransData.CompID =@CompID"
                                                        CmdLedTrans = New SqlCommand(LedSql, cnn)
                                                        CmdLedTrans.Parameters.AddWithValue("@LedgerID", DrGrpLedgers.Item("ledgerid"))
                                                        CmdLedTrans.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                        CmdLedTrans.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                        CmdLedTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                        DrLedTrans = CmdLedTrans.ExecuteReader

                                                        If DrLedTrans.HasRows Then
                                                            Do While DrLedTrans.Read

                                                                Dim CmdLed As SqlCommand
                                                                Dim DrLed As SqlDataReader
                                                                Dim OppSql As String


                                                                ' The drcr value chooses between two query variants
                                                                ' that yield the same sums.
                                                                If DrLedTrans.Item("drcr") = "Dr" Or DrLedTrans.Item("drcr") = "To" Then
                                                                    'Current Transaction Account...                           ...Credited 
                                                                    OppSql = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                                                Else
                                                                    'Opposite Transaction Work...                                         ...Debitted
                                                                    OppSql = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                                                End If

                                                                CmdLed = New SqlCommand(OppSql, cnn)
                                                                CmdLed.Parameters.AddWithValue("@DrCr", DrLedTrans.Item("drcr"))
                                                                CmdLed.Parameters.AddWithValue("@EntryRefNo", DrLedTrans.Item("entryrefno"))
                                                                CmdLed.Parameters.AddWithValue("@VoucherType", DrLedTrans.Item("vouchertype"))
                                                                CmdLed.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                                CmdLed.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                                DrLed = CmdLed.ExecuteReader


                                                                If DrLed.HasRows Then

                                                                    Do While DrLed.Read
                                                                        If DrLed.Item("debit") > 0 Then
                                                                            LedTotalDr = LedTotalDr + DrLed.Item("debit")
                                                                        End If
                                                                        If DrLed.Item("credit") > 0 Then
                                                                            LedTotalCr = LedTotalCr + DrLed.Item("credit")
                                                                        End If
                                                                    Loop

                                                                End If

                                                            Loop

                                                            ' For example, contra credits 400 and contra debits
                                                            ' 900 give BalAmt2 -500.
                                                            BalAmt2 = (LedTotalCr - LedTotalDr)


                                                        End If

                                                    Else

                                                        ' This single-row SUM returns NULL when the ledger
                                                        ' has no transactions in range.
                                                        cmd = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT " & _
                                                                "FROM TransData WHERE LedgerID=@LedgerID and transdata.date <= @ToDate " & _
                                                                "and transdata.Year =@Year AND TransData.CompID =@CompID", cnn)
                                                        cmd.Parameters.AddWithValue("@LedgerID", DrGrpLedgers.Item("ledgerid"))
                                                        cmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                                                        dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                                                        With dr
                                                            If .HasRows Then
                                                                .Read()
                                                                ' A NULL sum becomes 0, so only the opening is shown
                                                                ' for this ledger.
                                                                If Not IsDBNull(dr.Item("balamt")) Then
                                                                    BalAmt2 = dr.Item("balamt")
                                                                Else
                                                                    BalAmt2 = 0
                                                                End If
                                                            End If
                                                        End With
                                                    End If

                                                    '3) Dr/Cr Balance
                                                    '----------------

                                                    'BEGIN----------------------

                                                    'case1.1: Suppose Transaction increase DrBalance
                                                    If BalAmt2 > 0 Then

                                                        'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                                                        If ClcrAmt > 0 Then
                                                            ' The net rule ClcrAmt - CldrAmt + BalAmt2 applies
                                                            ' here too. ClcrAmt 3000 and BalAmt2 500 give "3500
                                                            ' Cr".
                                                            .Item("ledtotcol", i).Value = Format(ClcrAmt + BalAmt2, CSGenDecNos) & " Cr"
                                                        ElseIf CldrAmt > 0 Then
                                                            ' CldrAmt 4000 and BalAmt2 6000 give "2000 Cr".
                                                            ' Equal amounts leave the cell empty.
                                                            If BalAmt2 > CldrAmt Then
                                                                'set cl balance as cldr = cltot-opdr e.g 7000-4000 = 3000
                                                                'show cldr
                                                                .Item("ledtotcol", i).Value = Format(BalAmt2 - CldrAmt, CSGenDecNos) & " Cr"
                                                            ElseIf BalAmt2 < CldrAmt Then
                                                                ' CldrAmt 4000 and BalAmt2 1500 give "2500 Dr".
                                                                .Item("ledtotcol", i).Value = Format(CldrAmt - BalAmt2, CSGenDecNos) & " Dr"
                                                            End If
                                                        Else
                                                            'no Dr Balance but has only Cr bal (i.e BalAmt2 > 0)
                                                            .Item("ledtotcol", i).Value = Format(BalAmt2, CSGenDecNos) & " Cr"
                                                        End If

                                                        'END----------------
                                                        '|| ||
                                                        'case2.1: Suppose Transaction increase CrBalance
                                                    ElseIf BalAmt2 < 0 Then


                                                        'case1: opcr + Transamt greater than opdr	e.g 5000+2000 = 7000 > 4000 ifso then
                                                        If ClcrAmt > 0 Then

                                                            ' ClcrAmt 500 and BalAmt2 -2000 give "1500 Dr".
                                                            ' ClcrAmt 3000 gives "1000 Cr" instead.
                                                            If Math.Abs(BalAmt2) > ClcrAmt Then

                                                                .Item("ledtotcol", i).Value = Format(Math.Abs(BalAmt2) - ClcrAmt, CSGenDecNos) & " Dr"
                                                            ElseIf Math.Abs(BalAmt2) < ClcrAmt Then

                                                                .Item("ledtotcol", i).Value = Format(ClcrAmt - Math.Abs(BalAmt2), CSGenDecNos) & " Cr"
                                                            End If

                                                        ElseIf CldrAmt > 0 Then

                                                            ' CldrAmt 4000 and BalAmt2 -2000 give "6000 Dr".
                                                            .Item("ledtotcol", i).Value = Format(CldrAmt + Math.Abs(BalAmt2), CSGenDecNos) & " Dr"

                                                        Else 'no amount so abs. only i.e DR BALANCE
                                                            ' With no opening, a negative movement of -700 shows
                                                            ' "700 Dr".
                                                            .Item("ledtotcol", i).Value = Format(Math.Abs(BalAmt2), CSGenDecNos) & " Dr"

                                                        End If

                                                    Else  'very special case when both at SubGroup Level [OP] and [BALANCE] are Equal
                                                        'When BalAmt2=0 then either Dr Or Cr but not both
                                                        If CldrAmt > 0 Then

                                                            ' With no movement, a Dr opening is shown as it
                                                            ' stands, for example "4000 Dr".
                                                            .Item("ledtotcol", i).Value = Format(CldrAmt, CSGenDecNos) & " Dr"

                                                        ElseIf ClcrAmt > 0 Then

                                                            ' A Cr opening with no movement is shown with " Cr".
                                                            ' Neither opening leaves the cell blank.
                                                            .Item("ledtotcol", i).Value = Format(ClcrAmt, CSGenDecNos) & " Cr"

                                                        End If

                                                    End If
                                                    'End of [LedgerTotalCol]


                                                    'End of [BALANCES]
                                                End While

                                            End If

                                        End If

                                    End If

                                End While

                            End If

                        End If

                        ' This moves i past the last row of the group, so the next group's row is
                        ' added at the new index.
                        i = i + 1
                    End With
                End While

            End If

            Dim cCnt As Integer = 0
            ' The loop runs over every grid row. An empty grid gives 0 To -1, so the loop body
            ' never runs.
            Dim Rows As Integer = DataGridView1.RowCount - 1

            ' The loop reuses i, which is no longer needed as the fill index.
            For i = cCnt To Rows

                'Debit and Credit Total of Grid
                GrandTotalDr = GrandTotalDr + DataGridView1.Item("DebitCol", i).Value
                ' Only group rows write debitcol and creditcol. Subgroup and ledger rows write
                ' grptotcol and ledtotcol, so their amounts are not counted a second time here.
                GrandTotalCr = GrandTotalCr + DataGridView1.Item("CreditCol", i).Value

            Next

            ' Normally Label1 shows the debit total and Label2 the credit total. Label3 shows a
            ' debit excess and Label4 a credit excess, with Label5 shown beside either.
            If UseCrDrInEntries = False Then
                Me.Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, GrandTotalDr, True)
                Me.Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, GrandTotalCr, True)

                ' Dr 10000 against Cr 9500 shows 500 in Label3 and hides Label4.
                If GrandTotalDr > GrandTotalCr Then
                    Me.Label3.Visible = True
                    Me.Label4.Visible = False
                    Me.Label5.Visible = True
                    Me.Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, GrandTotalDr - GrandTotalCr, True)
                ElseIf GrandTotalCr > GrandTotalDr Then
                    Me.Label4.Visible = True
                    Me.Label3.Visible = False
                    Me.Label5.Visible = True
                    Me.Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, GrandTotalCr - GrandTotalDr, True)
                Else
                    ' Equal totals hide all three difference labels.
                    Me.Label3.Visible = False
                    Me.Label4.Visible = False
                    Me.Label5.Visible = False
                End If
            Else
                'Inverse Situation
                Me.Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, GrandTotalDr, True)
                ' When UseCrDrInEntries is True the placement is swapped: Label1 shows the credit
                ' total and Label2 the debit total.
                Me.Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, GrandTotalCr, True)

                If GrandTotalDr > GrandTotalCr Then
                    Me.Label4.Visible = True
                    Me.Label3.Visible = False
                    Me.Label5.Visible = True
                    ' Here a debit excess goes to Label4, so Dr 10000 against Cr 9500 shows 500
                    ' there.
                    Me.Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, GrandTotalDr - GrandTotalCr, True)
                ElseIf GrandTotalCr > GrandTotalDr Then
                    Me.Label3.Visible = True
                    Me.Label4.Visible = False
                    Me.Label5.Visible = True
                    ' A credit excess goes to Label3 in this mode.
                    Me.Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, GrandTotalCr - GrandTotalDr, True)
                Else
                    Me.Label3.Visible = False
                    Me.Label4.Visible = False
                    Me.Label5.Visible = False
                End If
                'End of Inverse Situation
            End If

            With DataGridView1
                Dim k As Integer
                ' Each row is shown only if it carries something to display.
                For k = 0 To .RowCount - 1

                    ' A row stays visible when the columns at positions 1, 3 or 4 hold a positive
                    ' amount or position 2 holds any text. VB Or does not short-circuit, so all
                    ' four cells are converted on every row.
                    If CDec(.Item(1, k).Value) > 0 Or Not CStr(.Item(2, k).Value) = "" Or CDec(.Item(3, k).Value) > 0 Or CDec(.Item(4, k).Value) > 0 Then
                        .Rows(k).Visible = True
                    Else
                        .Rows(k).Visible = False
                    End If
                Next
            End With

        End Using

        ' Exit Sub keeps the normal path from running into the error-handling code below.
        Exit Sub

PROC_ERR:
        ' Error 13 is the type-mismatch error; it resumes at the next statement. Any other error
        ' shows its number and description.
        If Err.Number = 13 Then
            Resume Next
        Else
            ' After the message, the procedure ends without finishing the grid or the labels.
            MsgBox(Err.Number & " - " & Err.Description)
        End If

    End Sub
End Class
