' Computes and stores ledger balances for the current company and accounting year in SQL Server.
' It also holds helpers for monthly voucher totals, company details, number display masks, name
' casing and item amount pricing. Every database routine reads the MyConnectionString app setting,
' opens its own connection and filters by GeneralSetting.MyCompanyID and CurAcYear, and the
' balance routines also filter by a year or date argument. In the balance flow,
' GetAllLedgerBalanceUpdated finds flagged ledgermastyear rows, and UpdateLedgerBalance gets each
' one's balance as of CSToDate from CurLedBalance, writes it and clears the flag. Balance
' functions return a one-entry dictionary whose key is the non-negative amount and whose value is
' "Dr" or "Cr", while writers run inside a transaction and report failures in a message box
' instead of throwing.
Imports System.Data.SqlClient

Module CurBalance
    ''' <summary>
    ''' Recomputes the stored balance of each ledger whose current-year row is flagged
    ''' ismodified='True'. The reader stays open while UpdateLedgerBalance runs for each row, and
    ''' that routine opens a connection of its own. Its UPDATE sets ismodified back to 'False', so
    ''' each flagged ledger is recalculated once per pass. With no flagged rows nothing is written.
    ''' </summary>
    Public Sub GetAllLedgerBalanceUpdated()
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim CashQuery As String = "SELECT ismodified, ledgerid " _
                        & "FROM ledgermastyear " _
            & "WHERE ismodified='True' and compid=@compid and year=@year"
            Dim CashCmd As New SqlCommand(CashQuery, con)
            AddParam(CashCmd, "@compid", GeneralSetting.MyCompanyID)
            AddParam(CashCmd, "@year", CurAcYear)
            Dim CashDa As SqlDataReader
            ' CommandBehavior.CloseConnection ties closing the connection to closing the reader;
            ' the Using block on con also disposes the connection when the block ends.
            CashDa = CashCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If CashDa.HasRows Then
                While CashDa.Read
                    Dim ExLedID As Integer = CInt(CashDa("ledgerid"))
                    CurBalance.UpdateLedgerBalance(ExLedID)
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Writes one ledger's balance as of CSToDate in CurAcYear into ledgermastyear and clears its
    ''' ismodified flag. The amount and side come from CurLedBalance, so a "Cash on Hand" ledger is
    ''' measured from the other lines of its entries and any other ledger from its own lines. The
    ''' defaults of 0 and "Dr" remain only if the dictionary were empty.
    ''' </summary>
    Public Sub UpdateLedgerBalance(ByVal ExLedID As Integer)
        Dim LResult As Decimal = 0D
        Dim DrCr As String = "Dr"
        Dim LedDic As New Dictionary(Of Decimal, String)
        ' CurAcYear is passed as the year, so the opening balance and both year filters inside
        ' CurLedBalance refer to the same year.
        LedDic = CurBalance.CurLedBalance(ExLedID, CSToDate, CurAcYear)
        ' CurLedBalance adds exactly one entry, so this loop just copies that entry's amount and
        ' side.
        For Each KV As KeyValuePair(Of Decimal, String) In LedDic
            ' Format renders the amount with the CSGenDecNos pattern and the text is converted
            ' back to Decimal on assignment, so the stored value has only the precision that
            ' pattern shows.
            LResult = Format(KV.Key, CSGenDecNos)
            DrCr = KV.Value
        Next

        ' From here on, an error jumps to ErrHand, which rolls back an open transaction and shows
        ' the error number and text instead of passing the error to the caller.
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)

        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        ' The single UPDATE runs in a transaction so that a failure leaves the row as it was and
        ' ErrHand has something to roll back.
        trn = con.BeginTransaction
        cmd.Transaction = trn
        ' The WHERE clause matches year, company and ledger, so only this ledger's current-year
        ' row changes. Resetting ismodified in the same statement keeps the balance and its flag
        ' in step.
        cmd.CommandText = "UPDATE ledgermastyear SET curbalance=@balance, curdrcr=@drcr, ismodified='False' " _
            & "WHERE year=@year and compid=@compid and ledgerid=@ledid"
        AddParam(cmd, "@balance", LResult)
        AddParam(cmd, "@drcr", DrCr)
        AddParam(cmd, "@year", CurAcYear)
        AddParam(cmd, "@compid", GeneralSetting.MyCompanyID)
        AddParam(cmd, "@ledid", ExLedID)
        cmd.ExecuteNonQuery()
        trn.Commit()
        ' Clearing trn after the commit stops ErrHand from rolling back a transaction that has
        ' already been committed if a later step fails.
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Marks the finyear row of the current company and CurAcYear with modifiedflag='True' inside a
    ''' transaction. It only sets the flag; none of the routines here read modifiedflag or clear it.
    ''' </summary>
    Public Sub UpdateFinYearEntry()
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)

        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        trn = con.BeginTransaction
        cmd.Transaction = trn
        cmd.CommandText = "UPDATE finyear SET modifiedflag='True' " _
            & "WHERE year=@year and compid=@compid"
        AddParam(cmd, "@year", CurAcYear)
        AddParam(cmd, "@compid", GeneralSetting.MyCompanyID)
        cmd.ExecuteNonQuery()
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Shows an information box with a single OK button through the DevExpress XtraMessageBox,
    ''' using MsgText as the body and MsgCap as the caption.
    ''' </summary>
    Public Sub msg(ByVal MsgText As String, ByVal MsgCap As String)
        DevExpress.XtraEditors.XtraMessageBox.Show(MsgText, MsgCap, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Returns True only when the ledger's group, found through GrpMast, LedgerMast and the
    ''' current-year LedgerMastYear row, has SubGroup equal to "Cash on Hand". Only the first
    ''' returned row is checked, and no row gives False. An exception shows its stack trace, after
    ''' which the function ends without a Return, and for a Boolean function that yields False.
    ''' </summary>
    Public Function IsCashGrp(ByVal ExLedgerID As Integer) As Boolean
        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()
                ' Because of the inner join on LedgerMastYear for CurAcYear, a ledger with no row
                ' for that year is treated as not cash.
                Dim ExQuery As String = "Select GrpMast.SubGroup FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (LedgerMast.LedgerID = @ledid) AND (GrpMast.CompID =@compid) AND (LedgerMastYear.Year =@year)"
                Dim ExCmd As New SqlCommand(ExQuery, con)
                AddParam(ExCmd, "@ledid", ExLedgerID)
                AddParam(ExCmd, "@compid", GeneralSetting.MyCompanyID)
                AddParam(ExCmd, "@year", CurAcYear)
                Dim ExDa As SqlDataReader
                ExDa = ExCmd.ExecuteReader(CommandBehavior.CloseConnection)
                With ExDa
                    If .HasRows = True Then
                        .Read()
                        ' This is a plain string equality, so a subgroup spelled differently or
                        ' with extra spaces counts as not cash.
                        If ExDa("subgroup") = "Cash on Hand" Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End With
            End Using
        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Returns a cash ledger's balance from CSFromDate through OnDate, taking the opening balance
    ''' and the outer transaction rows from year ExYear. It does not sum the cash ledger's own
    ''' lines. It sums the Credit and Debit of the other ledgers in each entry (EntryRefno) that
    ''' also posts to this ledger, then adds the opening balance. Example: an opening of 1,000 Dr
    ''' goes to TotCrAmt, and other lines with credit 300 and debit 1,500 give TotCrAmt 1,300 and
    ''' TotDrAmt 1,500, returned as 200 "Dr".
    ''' </summary>
    Public Function CurCashBalance(ByVal CashLedgerID As Integer, ByVal OnDate As Date, ByVal ExYear As String) As Dictionary(Of Decimal, String)
        Dim AddAmt As Decimal = 0D
        Dim ResultAmt As Decimal = 0D
        Dim DrCr As String = ""
        Dim DicResult As New Dictionary(Of Decimal, String)
        Dim TotCrAmt As Decimal = 0D
        Dim TotDrAmt As Decimal = 0D

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim ExQuery As String = "SELECT ledgermastyear.opbalance, ledgermastyear.DrCr " _
                & "FROM ledgermastyear INNER JOIN ledgermast ON ledgermastyear.ledgerid=ledgermast.ledgerid " _
                & "WHERE ledgermast.ledgerid=@ledid and ledgermast.compid=@compid and ledgermastyear.year=@exyear"
            Dim ExCmd As New SqlCommand(ExQuery, con)
            AddParam(ExCmd, "@ledid", CashLedgerID)
            AddParam(ExCmd, "@compid", GeneralSetting.MyCompanyID)
            AddParam(ExCmd, "@exyear", ExYear)
            Dim ExDa As SqlDataReader
            ExDa = ExCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ExDa
                If .HasRows Then
                    .Read()
                    ' A "Dr" opening balance is placed in TotCrAmt and any other drcr value in
                    ' TotDrAmt, the same side arrangement CurLedBalance uses for cash ledgers.
                    ' With no ledger-year row both totals start at zero.
                    If ExDa("drcr") = "Dr" Then
                        TotCrAmt = CDec(ExDa("opbalance"))
                    Else
                        TotDrAmt = CDec(ExDa("opbalance"))
                    End If
                End If
            End With
            Dim query1 As String


            ' The subquery lists the entries in which this ledger appears within the date range
            ' and CurAcYear. The outer query totals the remaining lines of those entries in year
            ' ExYear, and ledgerid<>@ledid leaves out the ledger's own lines. Both date bounds are
            ' inclusive.
            query1 = "SELECT SUM(Credit) AS cramt, SUM(Debit) AS dramt FROM TransData AS t1 WHERE (date>=@fromdate AND date <= @ondate) and EntryRefno IN (SELECT EntryRefno FROM TransData WHERE (Year =@year) AND (CompID =@compid) and date <= @ondate and date >= @fromdate AND ledgerid=@ledid) AND ledgerid<>@ledid  AND (Year = @exyear) AND (CompID = @compid)"

            Dim cmd1 As New SqlCommand(query1, con)
            ' Dates travel as MM/dd/yyyy text through AddParam, so SQL Server converts the string
            ' for the comparison and its date settings must read the month first.
            AddParam(cmd1, "@fromdate", Format(CSFromDate, "MM/dd/yyyy"))
            AddParam(cmd1, "@ondate", Format(OnDate, "MM/dd/yyyy"))
            AddParam(cmd1, "@year", CurAcYear)
            AddParam(cmd1, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd1, "@ledid", CashLedgerID)
            AddParam(cmd1, "@exyear", ExYear)
            Dim da1 As SqlDataReader
            ' This reader has no CloseConnection behaviour; the Using block on con closes the
            ' connection when it ends.
            da1 = cmd1.ExecuteReader
            If da1.HasRows = True Then
                da1.Read()
                ' SUM gives NULL when no lines match, so a total is added only when it is not
                ' DBNull. An aggregate query without GROUP BY always returns one row, so HasRows
                ' is true here.
                If Not IsDBNull(da1("cramt")) Then
                    TotCrAmt = TotCrAmt + da1("cramt")
                End If
                If Not IsDBNull(da1("dramt")) Then
                    TotDrAmt = TotDrAmt + da1("dramt")
                End If
            End If
        End Using

        ' The larger total decides the side and the amount is the difference, so the key is never
        ' negative, and equal totals give 0.00 marked "Dr". Example: TotDrAmt 800 and TotCrAmt 950
        ' give 150 "Cr".
        If TotDrAmt > TotCrAmt Then
            ResultAmt = TotDrAmt - TotCrAmt
            DrCr = "Dr"
        ElseIf TotCrAmt > TotDrAmt Then
            ResultAmt = TotCrAmt - TotDrAmt
            DrCr = "Cr"
        Else
            ResultAmt = CDec("0.00")
            DrCr = "Dr"
        End If
        ' The amount is the dictionary key, so callers read the result by enumerating the single
        ' entry rather than by looking up a known key.
        DicResult.Add(ResultAmt, DrCr)
        Return DicResult
    End Function

    ''' <summary>
    ''' Computes a cash ledger's balance over all CurAcYear lines dated strictly before PreDate,
    ''' with no lower date bound, and takes the opening balance from CurAcYear rather than from an
    ''' argument. Like CurCashBalance, it sums the other ledgers' lines in entries that include this
    ''' ledger. It also requires each line's vouchertype to be one that this ledger itself used
    ''' before PreDate.
    ''' </summary>
    Public Function PreCashBalance(ByVal CashLedgerID As Integer, ByVal PreDate As Date) As Dictionary(Of Decimal, String)
        Dim AddAmt As Decimal = 0D
        Dim ResultAmt As Decimal = 0D
        Dim DrCr As String = ""
        Dim DicResult As New Dictionary(Of Decimal, String)
        Dim TotCrAmt As Decimal = 0D
        Dim TotDrAmt As Decimal = 0D

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim ExQuery As String = "SELECT ledgermastyear.opbalance, ledgermastyear.DrCr " _
                & "FROM ledgermastyear INNER JOIN ledgermast ON ledgermastyear.ledgerid=ledgermast.ledgerid " _
                & "WHERE ledgermast.ledgerid=@ledid and ledgermast.compid=@compid and ledgermastyear.year=@year"
            Dim ExCmd As New SqlCommand(ExQuery, con)
            AddParam(ExCmd, "@ledid", CashLedgerID)
            AddParam(ExCmd, "@compid", GeneralSetting.MyCompanyID)
            AddParam(ExCmd, "@year", CurAcYear)
            Dim ExDa As SqlDataReader
            ExDa = ExCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ExDa
                If .HasRows Then
                    .Read()
                    If ExDa("drcr") = "Dr" Then
                        TotCrAmt = CDec(ExDa("opbalance"))
                    Else
                        TotDrAmt = CDec(ExDa("opbalance"))
                    End If
                End If
            End With
            Dim query1 As String


            ' Three filters combine: the entry must contain this ledger before PreDate, the line
            ' must belong to another ledger, and the line's vouchertype must be among the types of
            ' this ledger's own earlier lines. The vouchertype test is applied line by line, so a
            ' type the ledger used in any earlier entry qualifies in every matching entry.
            query1 = "SELECT SUM(Credit) AS cramt, SUM(Debit) AS dramt FROM TransData AS t1 WHERE date < @predate and EntryRefno IN (SELECT EntryRefno FROM TransData WHERE (Year =@year) AND (CompID =@compid) and date < @predate AND ledgerid=@ledid) and vouchertype IN (SELECT vouchertype FROM TransData WHERE (Year =@year) AND (CompID =@compid) and date < @predate AND ledgerid=@ledid) AND ledgerid<>@ledid  AND (Year = @year) AND (CompID = @compid)"

            Dim cmd1 As New SqlCommand(query1, con)
            AddParam(cmd1, "@predate", Format(PreDate, "MM/dd/yyyy"))
            AddParam(cmd1, "@year", CurAcYear)
            AddParam(cmd1, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd1, "@ledid", CashLedgerID)
            Dim da1 As SqlDataReader
            da1 = cmd1.ExecuteReader
            If da1.HasRows = True Then
                da1.Read()
                If Not IsDBNull(da1("cramt")) Then
                    TotCrAmt = TotCrAmt + da1("cramt")
                End If
                If Not IsDBNull(da1("dramt")) Then
                    TotDrAmt = TotDrAmt + da1("dramt")
                End If
            End If
        End Using
        ' The netting is the same as in CurCashBalance; for example, TotCrAmt 400 and TotDrAmt 400
        ' give 0.00 "Dr".
        If TotDrAmt > TotCrAmt Then
            ResultAmt = TotDrAmt - TotCrAmt
            DrCr = "Dr"
        ElseIf TotCrAmt > TotDrAmt Then
            ResultAmt = TotCrAmt - TotDrAmt
            DrCr = "Cr"
        Else
            ResultAmt = CDec("0.00")
            DrCr = "Dr"
        End If
        DicResult.Add(ResultAmt, DrCr)
        Return DicResult
    End Function

    ''' <summary>
    ''' Returns a ledger's balance up to and including OnDate, with the opening balance and
    ''' transaction rows taken from year ExYEar. A ledger in the "Cash on Hand" subgroup is measured
    ''' from the other lines of its entries, as in CurCashBalance but with no start date, while any
    ''' other ledger sums its own credit and debit lines. IsCashGrp runs three times, each time with
    ''' its own connection and query. UpdateLedgerBalance relies on this function for the stored
    ''' curbalance.
    ''' </summary>
    Public Function CurLedBalance(ByVal LedID As Integer, ByVal OnDate As Date, ByVal ExYEar As String) As Dictionary(Of Decimal, String)


        Dim AddAmt As Decimal = 0D
        Dim ResultAmt As Decimal = 0D
        Dim DrCr As String = ""
        Dim DicResult As New Dictionary(Of Decimal, String)
        Dim TotCrAmt As Decimal = 0D
        Dim TotDrAmt As Decimal = 0D

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            ' Only the first ledger-year row is used; if there is none, the opening balance counts
            ' as zero on both sides.
            Dim ExQuery As String = "SELECT ledgermastyear.opbalance, ledgermastyear.DrCr " _
                & "FROM ledgermastyear INNER JOIN ledgermast ON ledgermastyear.ledgerid=ledgermast.ledgerid " _
                & "WHERE ledgermast.ledgerid=@ledid and ledgermast.compid=@compid and ledgermastyear.year=@exyear"
            Dim ExCmd As New SqlCommand(ExQuery, con)
            AddParam(ExCmd, "@ledid", LedID)
            AddParam(ExCmd, "@compid", GeneralSetting.MyCompanyID)
            AddParam(ExCmd, "@exyear", ExYEar)
            Dim ExDa As SqlDataReader
            ExDa = ExCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ExDa
                If .HasRows Then
                    .Read()
                    ' For a cash ledger a "Dr" opening balance goes into TotCrAmt, and for any
                    ' other ledger into TotDrAmt. So an ordinary ledger with an opening of 500 Dr
                    ' and no lines returns 500 "Dr".
                    If CurBalance.IsCashGrp(LedID) Then
                        If ExDa("drcr") = "Dr" Then
                            TotCrAmt = CDec(ExDa("opbalance"))
                        Else
                            TotDrAmt = CDec(ExDa("opbalance"))
                        End If
                    Else
                        If ExDa("drcr") = "Dr" Then
                            TotDrAmt = CDec(ExDa("opbalance"))
                        Else
                            TotCrAmt = CDec(ExDa("opbalance"))
                        End If
                    End If

                End If
            End With

            Dim query1 As String = ""


            If CurBalance.IsCashGrp(LedID) Then
                ' The subquery limits the entries with @year (CurAcYear) while the outer filter
                ' uses @exyear. The two agree only when the caller passes CurAcYear, as
                ' UpdateLedgerBalance does.
                query1 = "SELECT SUM(credit) AS cramt FROM TransData AS t1 WHERE date <= @ondate and EntryRefno IN (SELECT EntryRefno FROM TransData WHERE (Year =@year) AND (CompID =@compid) and date <= @ondate AND ledgerid=@ledid) AND ledgerid<>@ledid  AND (Year = @exyear) AND (CompID = @compid)"
            Else
                'For every Ledger
                query1 = "SELECT SUM(credit)CrAmt FROM transdata WHERE date<=@ondate and ledgerid=@ledid" + _
                " and compid=@compid and year=@exyear"
            End If
            ' The ordinary-ledger query sums this ledger's own credits with no lower date bound
            ' and names the sum CrAmt. The reader still finds it as "cramt" because SqlDataReader
            ' falls back to a case-insensitive column name match.
            Dim cmd1 As New SqlCommand(query1, con)
            ' Every parameter is added to both query variants; the ordinary query does not
            ' reference @year, and SQL Server accepts an unused parameter supplied with the
            ' command.
            AddParam(cmd1, "@ondate", Format(OnDate, "MM/dd/yyyy"))
            AddParam(cmd1, "@year", CurAcYear)
            AddParam(cmd1, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd1, "@ledid", LedID)
            AddParam(cmd1, "@exyear", ExYEar)
            Using da1 As SqlDataReader = cmd1.ExecuteReader
                If da1.HasRows = True Then
                    da1.Read()
                    If Not IsDBNull(da1("cramt")) Then
                        TotCrAmt = TotCrAmt + da1("cramt")
                    End If
                End If
            End Using

            Dim query2 As String = ""
            ' The debit total branches the same way; the cash query names its sum dbamt and the
            ' ordinary one DbAmt, and both are read below as "dbamt".
            If CurBalance.IsCashGrp(LedID) Then

                query2 = "SELECT SUM(debit) AS dbamt FROM TransData AS t1 WHERE date <= @ondate and EntryRefno IN (SELECT EntryRefno FROM TransData WHERE (Year =@year) AND (CompID =@compid) and date <= @ondate AND ledgerid=@ledid) AND ledgerid<>@ledid  AND (Year = @exyear) AND (CompID = @compid)"
            Else

                'For every Ledger
                query2 = "SELECT SUM(debit)DbAmt FROM transdata WHERE date<=@ondate and ledgerid=@ledid" + _
                " and compid=@compid and year=@exyear"
            End If
            Dim cmd2 As New SqlCommand(query2, con)
            AddParam(cmd2, "@ondate", Format(OnDate, "MM/dd/yyyy"))
            AddParam(cmd2, "@year", CurAcYear)
            AddParam(cmd2, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd2, "@ledid", LedID)
            AddParam(cmd2, "@exyear", ExYEar)
            Using da2 As SqlDataReader = cmd2.ExecuteReader
                If da2.HasRows = True Then
                    da2.Read()
                    If Not IsDBNull(da2("dbamt")) Then
                        TotDrAmt = TotDrAmt + da2("dbamt")
                    End If
                End If
            End Using
            ' Example for an ordinary ledger: an opening of 1,000 Cr sets TotCrAmt to 1,000, then
            ' credits of 250 and debits of 2,000 give TotCrAmt 1,250 and TotDrAmt 2,000, so the
            ' result is 750 "Dr".
            If TotDrAmt > TotCrAmt Then
                ResultAmt = TotDrAmt - TotCrAmt
                DrCr = "Dr"
            ElseIf TotCrAmt > TotDrAmt Then
                ResultAmt = TotCrAmt - TotDrAmt
                DrCr = "Cr"
            Else
                ResultAmt = CDec("0.00")
                DrCr = "Dr"
            End If
            con.Close()
            DicResult.Add(ResultAmt, DrCr)
            Return DicResult
        End Using
    End Function

    ''' <summary>
    ''' Gives a ledger's balance before PreDate in CurAcYear, with the same cash and ordinary split
    ''' as CurLedBalance. It uses a strict less-than date test and uses CurAcYear for the opening
    ''' balance and for every year filter. Unlike PreCashBalance, its cash branch has no vouchertype
    ''' filter, so the two can give different figures for the same ledger and date.
    ''' </summary>
    Public Function PreLedBalance(ByVal LedID As Integer, ByVal PreDate As Date) As Dictionary(Of Decimal, String)
        Dim AddAmt As Decimal = 0D
        Dim ResultAmt As Decimal = 0D
        Dim DrCr As String = ""
        Dim DicResult As New Dictionary(Of Decimal, String)
        Dim TotCrAmt As Decimal = 0D
        Dim TotDrAmt As Decimal = 0D

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim ExQuery As String = "SELECT ledgermastyear.opbalance, ledgermastyear.DrCr " _
                & "FROM ledgermastyear INNER JOIN ledgermast ON ledgermastyear.ledgerid=ledgermast.ledgerid " _
                & "WHERE ledgermast.ledgerid=@ledid and ledgermast.compid=@compid and ledgermastyear.year=@year"
            Dim ExCmd As New SqlCommand(ExQuery, con)
            AddParam(ExCmd, "@ledid", LedID)
            AddParam(ExCmd, "@compid", GeneralSetting.MyCompanyID)
            AddParam(ExCmd, "@year", CurAcYear)
            Dim ExDa As SqlDataReader
            ExDa = ExCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ExDa
                If .HasRows Then
                    .Read()
                    If CurBalance.IsCashGrp(LedID) Then
                        If ExDa("drcr") = "Dr" Then
                            TotCrAmt = CDec(ExDa("opbalance"))
                        Else
                            TotDrAmt = CDec(ExDa("opbalance"))
                        End If
                    Else
                        If ExDa("drcr") = "Dr" Then
                            TotDrAmt = CDec(ExDa("opbalance"))
                        Else
                            TotCrAmt = CDec(ExDa("opbalance"))
                        End If
                    End If

                End If

            End With

            Dim query1 As String = ""


            If CurBalance.IsCashGrp(LedID) Then
                ' In the cash branch, lines of other ledgers are taken from entries where this
                ' ledger posts before PreDate, and lines dated on PreDate itself are excluded.
                query1 = "SELECT SUM(Credit) AS cramt FROM TransData AS t1 WHERE date < @predate " _
            & "and EntryRefno IN " _
            & "(SELECT EntryRefno FROM TransData WHERE (Year =@year) " _
            & "AND (CompID =@compid) " _
            & "and date < @predate " _
            & "AND ledgerid=@ledid) " _
            & "AND ledgerid<>@ledid  AND (Year = @year) AND (CompID = @compid)"
            Else
                query1 = "SELECT SUM(credit)CrAmt FROM transdata WHERE date < @predate and ledgerid=@ledid" + _
                " and compid=@compid and year=@year"
            End If
            Dim cmd1 As New SqlCommand(query1, con)
            AddParam(cmd1, "@predate", Format(PreDate, "MM/dd/yyyy"))
            AddParam(cmd1, "@year", CurAcYear)
            AddParam(cmd1, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd1, "@ledid", LedID)
            Using da1 As SqlDataReader = cmd1.ExecuteReader
                If da1.HasRows = True Then
                    da1.Read()
                    If Not IsDBNull(da1("cramt")) Then
                        TotCrAmt = TotCrAmt + da1("cramt")
                    End If
                End If
            End Using
            Dim query2 As String = ""
            If CurBalance.IsCashGrp(LedID) Then
                query2 = "SELECT SUM(debit) AS dbamt FROM TransData AS t1 WHERE date < @predate" _
                    + " and EntryRefno IN " _
                    + "(SELECT EntryRefno FROM TransData WHERE (Year =@year) " _
                    + "AND (CompID =@compid) " _
                    + "and date < @predate " _
                    + "AND ledgerid=@ledid) " _
                    + "AND ledgerid<>@ledid  AND (Year = @year) AND (CompID = @compid)"
            Else
                query2 = "SELECT SUM(debit)DbAmt FROM transdata WHERE date < @predate and ledgerid=@ledid" + _
                    " and compid=@compid and year=@year"
            End If
            Dim cmd2 As New SqlCommand(query2, con)
            AddParam(cmd2, "@predate", Format(PreDate, "MM/dd/yyyy"))
            AddParam(cmd2, "@year", CurAcYear)
            AddParam(cmd2, "@compid", GeneralSetting.MyCompanyID)
            AddParam(cmd2, "@ledid", LedID)
            Using da2 As SqlDataReader = cmd2.ExecuteReader
                If da2.HasRows = True Then
                    da2.Read()
                    If Not IsDBNull(da2("dbamt")) Then
                        TotDrAmt = TotDrAmt + da2("dbamt")
                    End If

                End If
            End Using
            ' Example for an ordinary ledger: an opening of 200 Dr with credits of 50 and no
            ' debits before PreDate gives TotDrAmt 200 and TotCrAmt 50, so the result is 150 "Dr".
            If TotDrAmt > TotCrAmt Then
                ResultAmt = TotDrAmt - TotCrAmt
                DrCr = "Dr"
            ElseIf TotCrAmt > TotDrAmt Then
                ResultAmt = TotCrAmt - TotDrAmt
                DrCr = "Cr"
            Else
                ResultAmt = CDec("0.00")
                DrCr = "Dr"
            End If
            con.Close()
            DicResult.Add(ResultAmt, DrCr)
            Return DicResult
        End Using
    End Function

    ''' <summary>
    ''' Returns the character to use when CharCode is typed after the text FirstInput, so that each
    ''' word starts with a capital. An empty FirstInput, or one ending in a space or a period, makes
    ''' CharCode uppercase; otherwise it comes back unchanged. An apostrophe is never returned as
    ''' itself, because that case assigns an empty string. Example: FirstInput "j. " with "s" gives
    ''' "S", while "jo" with "s" gives "s".
    ''' </summary>
    Public Function TCase(ByVal CharCode As Char, ByVal FirstInput As String) As Char
        'To Convert the Intial Letter of First Name into Uppercase
        If FirstInput.Length > 0 Then
            If CharCode = "'" Then
                TCase = ""
            ElseIf Microsoft.VisualBasic.Right(FirstInput, 1) = " " Then
                TCase = UCase(CharCode)
            ElseIf Microsoft.VisualBasic.Right(FirstInput, 1) = "." Then
                TCase = UCase(CharCode)
            Else
                TCase = CharCode
            End If
        Else
            If CharCode = "'" Then
                TCase = ""
            Else
                TCase = UCase(CharCode)
            End If


        End If
    End Function


    ''' <summary>
    ''' Maps a count of decimal places to a .NET numeric format string: 0 gives "d" (integer digits
    ''' only), and 1 to 5 give "f1" to "f5" (fixed-point without group separators). Any count above
    ''' 5 returns an empty string.
    ''' </summary>
    Public Function TextMask(ByVal DecNos As Byte) As String
        Dim Mask As String = ""
        If DecNos = 0 Then
            Mask = "d"
        ElseIf DecNos = 1 Then
            Mask = "f1"
        ElseIf DecNos = 2 Then
            Mask = "f2"
        ElseIf DecNos = 3 Then
            Mask = "f3"
        ElseIf DecNos = 4 Then
            Mask = "f4"
        ElseIf DecNos = 5 Then
            Mask = "f5"
        End If
        Return Mask
    End Function

    ''' <summary>
    ''' Uses the same mapping as TextMask but returns "N0" to "N5", the number format that adds
    ''' group separators; for example, 1234.5 with 2 shows as 1,234.50 under a culture using those
    ''' separators. Counts above 5 return an empty string.
    ''' </summary>
    Public Function GridMask(ByVal DecNos As Byte) As String
        Dim Mask As String = ""
        If DecNos = 0 Then
            Mask = "N0"
        ElseIf DecNos = 1 Then
            Mask = "N1"
        ElseIf DecNos = 2 Then
            Mask = "N2"
        ElseIf DecNos = 3 Then
            Mask = "N3"
        ElseIf DecNos = 4 Then
            Mask = "N4"
        ElseIf DecNos = 5 Then
            Mask = "N5"
        End If
        Return Mask
    End Function

    ''' <summary>
    ''' Returns the line amount for Qty at Price after applying PriceDis and then SchemeDis as
    ''' percentages. For UnitType "Multiple", the quantity and price units are compared with
    ''' MainUnit and InnerUnit, with UnitNos inner units per main unit, and converted between. Any
    ''' other UnitType multiplies Qty by Price directly. If UnitType is "Multiple" but no unit
    ''' combination matches, the result stays 0.
    ''' </summary>
    Public Function AmountCalc(ByVal QtyUnit As String, _
    ByVal PriceUnit As String, _
    ByVal Qty As Decimal, _
    ByVal Price As Decimal, _
    ByVal MainUnit As String, _
    ByVal InnerUnit As String, _
    ByVal UnitNos As Integer, _
    ByVal UnitType As String, _
    ByVal PriceDis As Decimal, _
    ByVal SchemeDis As Decimal, _
    ByVal DecNos As Byte, _
    ByVal DisType As String) As Decimal
        Dim Result As Decimal = 0D
        If UnitType = "Multiple" Then
            If QtyUnit = InnerUnit And PriceUnit = InnerUnit Then
                'Qty In Inner Unit and Price For Inner Unit 
                Result = Qty * Price
                ' PriceDis raises the amount for DisType "ADD", lowers it for "LESS" and is
                ' ignored otherwise. SchemeDis is then always subtracted from the adjusted amount.
                ' Val turns each percentage part into a Double before it is combined with the
                ' Decimal result.
                If DisType = "ADD" Then
                    Result = Result + (Val((Result / 100) * PriceDis))
                ElseIf DisType = "LESS" Then
                    Result = Result - (Val((Result / 100) * PriceDis))
                End If
                Result = Result - (Val((Result / 100) * SchemeDis))


            ElseIf QtyUnit = InnerUnit And PriceUnit = MainUnit Then
                'Qty In Inner Unit and Price For Main Unit 
                Result = Int(Qty) * (Price / UnitNos)
                ' In this branch Int drops the fractional part of Qty, and each inner unit costs
                ' Price / UnitNos. For example, Qty 6.5 with Price 120 per main unit and UnitNos
                ' 12 gives 6 × 10 = 60 before discounts. A UnitNos of 0 makes the Decimal division
                ' raise an error.
                If DisType = "ADD" Then
                    Result = Result + (Val((Result / 100) * PriceDis))
                ElseIf DisType = "LESS" Then
                    Result = Result - (Val((Result / 100) * PriceDis))
                End If
                Result = Result - (Val((Result / 100) * SchemeDis))


            ElseIf QtyUnit = MainUnit And PriceUnit = MainUnit Then
                ' For a main-unit quantity priced per main unit, the whole part of Qty is charged
                ' at Price. The value DecExtract returns for Qty and UnitNos, truncated by Int, is
                ' then charged as inner units at Price / UnitNos.
                Dim InnerStockQty As Decimal = DecExtract(Qty, UnitNos)
                Dim MainStockQty As Integer = CInt(Int(Qty))

                'Qty In Main Unit and Price For Main Unit 
                Result = Int(Qty) * Price
                Result = Result + (Int(InnerStockQty) * (Price / UnitNos))

                If DisType = "ADD" Then
                    Result = Result + (Val((Result / 100) * PriceDis))
                ElseIf DisType = "LESS" Then
                    Result = Result - (Val((Result / 100) * PriceDis))
                End If
                Result = Result - (Val((Result / 100) * SchemeDis))

            ElseIf QtyUnit = MainUnit And PriceUnit = InnerUnit Then
                ' For a main-unit quantity priced per inner unit, each whole main unit costs Price
                ' × UnitNos, and the truncated DecExtract value adds inner units at Price. This
                ' call names CurStockFunctions.DecExtract, while the branch above calls DecExtract
                ' without a qualifier.
                Dim InnerStockQty As Decimal = CurStockFunctions.DecExtract(Qty, UnitNos)
                Dim MainStockQty As Integer = CInt(Int(Qty))

                'Qty In Main Unit and Price For Inner Unit 
                Result = Int(Qty) * (Price * UnitNos)
                Result = Result + (Int(InnerStockQty) * Price)
                If DisType = "ADD" Then
                    Result = Result + (Val((Result / 100) * PriceDis))
                ElseIf DisType = "LESS" Then
                    Result = Result - (Val((Result / 100) * PriceDis))
                End If
                Result = Result - (Val((Result / 100) * SchemeDis))

            End If
        Else
            ' Single-unit example: Qty 10 at Price 5 with PriceDis 10 "LESS" and SchemeDis 5 gives
            ' 50, then 45, then 42.75.
            Result = Qty * Price
            If DisType = "ADD" Then
                Result = Result + (Val((Result / 100) * PriceDis))
            ElseIf DisType = "LESS" Then
                Result = Result - (Val((Result / 100) * PriceDis))
            End If
            Result = Result - (Val((Result / 100) * SchemeDis))

        End If
        Return Result
    End Function

    ''' <summary>
    ''' Stores EDate as lastentrydate on the current company's finyear row inside a transaction, and
    ''' mirrors it into CSLastDate formatted with CSDateFormat. The date reaches SQL Server as
    ''' MM/dd/yyyy text. Errors roll the transaction back and are shown rather than raised.
    ''' </summary>
    Public Sub LastDate(ByVal EDate As Date)
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)
        con.Open()

        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        trn = con.BeginTransaction
        cmd.Transaction = trn

        cmd.CommandText = "UPDATE finyear SET lastentrydate=@edate WHERE compid=@compid and year =@year"
        AddParam(cmd, "@edate", Format(EDate, "MM/dd/yyyy"))
        ' The company id passes through Val here, so it is sent as a Double rather than in the
        ' type GeneralSetting.MyCompanyID holds.
        AddParam(cmd, "@compid", Val(GeneralSetting.MyCompanyID))
        AddParam(cmd, "@year", CurAcYear)
        cmd.ExecuteNonQuery()
        CSLastDate = Format(EDate, CSDateFormat)
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns the sum of credit on 'Sales' voucher lines from the first to the last day of
    ''' MonthDate's month, inclusive, for the current company and CurAcYear. No matching lines give
    ''' 0. An exception shows the error, after which the function ends without a Return, and for a
    ''' Decimal that yields 0. The other monthly total functions below repeat this pattern with a
    ''' different voucher type or column.
    ''' </summary>
    Public Function TotalSalesOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        ' Despite their names, ToDate holds the first day of the month and FromDate the last. Both
        ' are built as day/month/year text and parsed by CDate under the current culture, so a
        ' month-first culture would swap day and month. For a 30-day month the last-day text
        ' starts with "30/". Format then turns each date back into CSDateFormat text, which is
        ' converted to Date again on assignment.
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)

        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim SalesResult As Decimal
                ' The credit sum is named DrAmt, and the reader below asks for "dramt", which the
                ' case-insensitive name lookup matches.
                Dim SalesQuery As String = "SELECT SUM(credit)DrAmt FROM transdata WHERE vouchertype='Sales'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim SalesCmd As New SqlCommand(SalesQuery, con)
                ' Both bounds are inclusive and are sent as MM/dd/yyyy text through AddParam.
                AddParam(SalesCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(SalesCmd, "@year", CurAcYear)

                Using SalesDa As SqlDataReader = SalesCmd.ExecuteReader
                    If SalesDa.HasRows = True Then
                        SalesDa.Read()
                        If Not IsDBNull(SalesDa("dramt")) Then
                            SalesResult = CDec(SalesDa("dramt"))
                        Else
                            SalesResult = 0D
                        End If
                    Else
                        SalesResult = 0D
                    End If
                End Using
                con.Close()
                Return SalesResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Performs the same calculation as TotalSalesOfMonth for voucher type 'Service': total credit
    ''' from the first to the last day of MonthDate's month, or 0 when nothing matches or after a
    ''' shown error.
    ''' </summary>
    Public Function TotalServiceOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)

        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim SalesResult As Decimal
                Dim SalesQuery As String = "SELECT SUM(credit)DrAmt FROM transdata WHERE vouchertype='Service'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim SalesCmd As New SqlCommand(SalesQuery, con)
                AddParam(SalesCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(SalesCmd, "@year", CurAcYear)

                Using SalesDa As SqlDataReader = SalesCmd.ExecuteReader
                    If SalesDa.HasRows = True Then
                        SalesDa.Read()
                        If Not IsDBNull(SalesDa("dramt")) Then
                            SalesResult = CDec(SalesDa("dramt"))
                        Else
                            SalesResult = 0D
                        End If
                    Else
                        SalesResult = 0D
                    End If
                End Using
                con.Close()
                Return SalesResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Performs the same calculation as TotalSalesOfMonth for voucher type 'Rental', totalling
    ''' credit over the whole month of MonthDate and returning 0 when nothing matches or after a
    ''' shown error.
    ''' </summary>
    Public Function TotalRentalOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)

        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim SalesResult As Decimal
                Dim SalesQuery As String = "SELECT SUM(credit)DrAmt FROM transdata WHERE vouchertype='Rental'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim SalesCmd As New SqlCommand(SalesQuery, con)
                AddParam(SalesCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(SalesCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(SalesCmd, "@year", CurAcYear)

                Using SalesDa As SqlDataReader = SalesCmd.ExecuteReader
                    If SalesDa.HasRows = True Then
                        SalesDa.Read()
                        If Not IsDBNull(SalesDa("dramt")) Then
                            SalesResult = CDec(SalesDa("dramt"))
                        Else
                            SalesResult = 0D
                        End If
                    Else
                        SalesResult = 0D
                    End If
                End Using
                con.Close()
                Return SalesResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same month window as TotalSalesOfMonth but totals the debit column of 'Purchase'
    ''' lines; the sum is named CrAmt and read back as "cramt".
    ''' </summary>
    Public Function TotalPurchaseOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)


        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim PurchaseResult As Decimal
                Dim PurchaseQuery As String = "SELECT SUM(debit)CrAmt FROM transdata WHERE vouchertype='Purchase'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim PurchaseCmd As New SqlCommand(PurchaseQuery, con)
                AddParam(PurchaseCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(PurchaseCmd, "@year", CurAcYear)

                Using PurchaseDa As SqlDataReader = PurchaseCmd.ExecuteReader
                    If PurchaseDa.HasRows = True Then
                        PurchaseDa.Read()
                        If Not IsDBNull(PurchaseDa("cramt")) Then
                            PurchaseResult = CDec(PurchaseDa("cramt"))
                        Else
                            PurchaseResult = 0D
                        End If
                    Else
                        PurchaseResult = 0D
                    End If
                End Using
                con.Close()

                Return PurchaseResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same month window as TotalSalesOfMonth and totals the credit column of 'Purchase
    ''' Return' lines, returning 0 when none match or after a shown error.
    ''' </summary>
    Public Function TotalPurchaseReturnOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)


        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim PurchaseResult As Decimal
                Dim PurchaseQuery As String = "SELECT SUM(credit)CrAmt FROM transdata WHERE vouchertype='Purchase Return'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim PurchaseCmd As New SqlCommand(PurchaseQuery, con)
                AddParam(PurchaseCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(PurchaseCmd, "@year", CurAcYear)

                Using PurchaseDa As SqlDataReader = PurchaseCmd.ExecuteReader
                    If PurchaseDa.HasRows = True Then
                        PurchaseDa.Read()
                        If Not IsDBNull(PurchaseDa("cramt")) Then
                            PurchaseResult = CDec(PurchaseDa("cramt"))
                        Else
                            PurchaseResult = 0D
                        End If
                    Else
                        PurchaseResult = 0D
                    End If
                End Using
                con.Close()

                Return PurchaseResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same month window as TotalSalesOfMonth and totals the debit column of 'Sales
    ''' Return' lines, returning 0 when none match or after a shown error.
    ''' </summary>
    Public Function TotalSalesReturnOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)


        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim PurchaseResult As Decimal
                Dim PurchaseQuery As String = "SELECT SUM(debit)CrAmt FROM transdata WHERE vouchertype='Sales Return'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim PurchaseCmd As New SqlCommand(PurchaseQuery, con)
                AddParam(PurchaseCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(PurchaseCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(PurchaseCmd, "@year", CurAcYear)

                Using PurchaseDa As SqlDataReader = PurchaseCmd.ExecuteReader
                    If PurchaseDa.HasRows = True Then
                        PurchaseDa.Read()
                        If Not IsDBNull(PurchaseDa("cramt")) Then
                            PurchaseResult = CDec(PurchaseDa("cramt"))
                        Else
                            PurchaseResult = 0D
                        End If
                    Else
                        PurchaseResult = 0D
                    End If
                End Using
                con.Close()

                Return PurchaseResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same month window as TotalSalesOfMonth and totals the debit column of 'Job Work'
    ''' lines, returning 0 when none match or after a shown error.
    ''' </summary>
    Public Function TotalJobWorkOfMonth(ByVal MonthDate As Date) As Decimal

        'Cal First Date Of Month
        Dim ToDate As Date = Format(CDate("01/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))), CSDateFormat)

        'Found Last Date From Months Day nos
        Dim MonthLastDay As String = CStr(DateTime.DaysInMonth(Year(MonthDate), Month(MonthDate))) & "/" + CStr(Month(MonthDate)) + "/" + CStr(Year(MonthDate))
        Dim FromDate As Date = Format(CDate(MonthLastDay), CSDateFormat)


        Try
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()

                Dim JobWorkResult As Decimal
                Dim JobWorkQuery As String = "SELECT SUM(debit)CrAmt FROM transdata WHERE vouchertype='Job Work'" + " and date >= @firstdate and date <= @lastdate and compid=@compid and year=@year"
                Dim JobWorkCmd As New SqlCommand(JobWorkQuery, con)
                AddParam(JobWorkCmd, "@firstdate", Format(ToDate, "MM/dd/yyyy"))
                AddParam(JobWorkCmd, "@lastdate", Format(FromDate, "MM/dd/yyyy"))
                AddParam(JobWorkCmd, "@compid", Val(GeneralSetting.MyCompanyID))
                AddParam(JobWorkCmd, "@year", CurAcYear)

                Using JobWorkDa As SqlDataReader = JobWorkCmd.ExecuteReader
                    If JobWorkDa.HasRows = True Then
                        JobWorkDa.Read()
                        If Not IsDBNull(JobWorkDa("cramt")) Then
                            JobWorkResult = CDec(JobWorkDa("cramt"))
                        Else
                            JobWorkResult = 0D
                        End If
                    Else
                        JobWorkResult = 0D
                    End If
                End Using
                con.Close()

                Return JobWorkResult
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Reads showquickstart from genoptions with no WHERE clause, so the first row returned decides
    ''' the result, which is both returned and stored in GeneralSetting.ShowQuick. An empty table
    ''' returns False and leaves ShowQuick unchanged. CBool needs a value it can convert, such as a
    ''' bit or "True"/"False" text.
    ''' </summary>
    Public Function ShowQuickForm() As Boolean
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim Result As Boolean
        Using con As New SqlConnection(constr)
            con.Open()
            Dim CmpQuery As String = "SELECT showquickstart FROM genoptions"
            Dim CmpCmd As New SqlCommand(CmpQuery, con)
            Dim CmpDa As SqlDataReader
            CmpDa = CmpCmd.ExecuteReader
            If CmpDa.HasRows = True Then
                CmpDa.Read()
                Result = CBool(CmpDa("showquickstart"))
                GeneralSetting.ShowQuick = CBool(CmpDa("showquickstart"))
            End If
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Writes ShowSet to showquickstart on every genoptions row, as the text "True" or "False"
    ''' produced by CStr. GeneralSetting.ShowQuick is updated only after the commit succeeds, so on
    ''' an error the transaction rolls back, the message is shown and ShowQuick keeps its old value.
    ''' </summary>
    Public Function SetQuickForm(ByVal ShowSet As Boolean)
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)
        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        trn = con.BeginTransaction
        cmd.Transaction = trn
        cmd.CommandText = "UPDATE genoptions SET showquickstart=@showset"
        AddParam(cmd, "@showset", CStr(ShowSet))
        cmd.ExecuteNonQuery()
        trn.Commit()
        GeneralSetting.ShowQuick = ShowSet
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Function
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)

    End Function
    ''' <summary>
    ''' Returns finyearfrom for the current company from compmast; with no row the result is Date's
    ''' default value, DateTime.MinValue.
    ''' </summary>
    Public Function GetCompanyFromDate() As Date
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim Result As Date
        Using con As New SqlConnection(constr)
            con.Open()
            Dim CmpQuery As String = "SELECT finyearfrom FROM compmast WHERE compid=@compid"
            Dim CmpCmd As New SqlCommand(CmpQuery, con)
            AddParam(CmpCmd, "@compid", GeneralSetting.MyCompanyID)
            Dim CmpDa As SqlDataReader
            CmpDa = CmpCmd.ExecuteReader
            If CmpDa.HasRows = True Then
                CmpDa.Read()
                Result = CDate(CmpDa("finyearfrom"))
            End If
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Builds one line from compmast as street, area and place separated by a comma and space, then
    ''' a hyphen and the pincode; for example, parts A, B, C and 123 give "A, B, C-123". Returns an
    ''' empty string when the company has no row.
    ''' </summary>
    Public Function GetCompanyAddress() As String
        Dim Result As String = ""
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim CmpQuery As String = "SELECT street, area, place, pincode, tin FROM compmast WHERE compid=@compid"
            Dim CmpCmd As New SqlCommand(CmpQuery, con)
            AddParam(CmpCmd, "@compid", GeneralSetting.MyCompanyID)
            Dim CmpDa As SqlDataReader
            CmpDa = CmpCmd.ExecuteReader
            If CmpDa.HasRows = True Then
                CmpDa.Read()
                Result = CmpDa("street") & ", " & CmpDa("area") & ", " & CmpDa("place") & "-" & CmpDa("pincode")
            End If
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Returns the company's tin prefixed with "TIN NO :" (no space after the colon), or an empty
    ''' string when no compmast row matches.
    ''' </summary>
    Public Function GetCompanyTIN() As String
        Dim Result As String = ""
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim CmpQuery As String = "SELECT  tin FROM compmast WHERE compid=@compid"
            Dim CmpCmd As New SqlCommand(CmpQuery, con)
            AddParam(CmpCmd, "@compid", GeneralSetting.MyCompanyID)
            Dim CmpDa As SqlDataReader
            CmpDa = CmpCmd.ExecuteReader
            If CmpDa.HasRows = True Then
                CmpDa.Read()
                Result = "TIN NO :" & CmpDa("tin")
            End If
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Repeats Source Times times by building Times spaces and replacing each one with Source; for
    ''' example, Replicate("ab", 3) gives "ababab". A negative count is raised to 0 and gives an
    ''' empty string.
    ''' </summary>
    Public Function Replicate(ByVal Source As String, ByVal Times As Long) As String
        If Times < 0 Then
            Times = 0
        End If
        Replicate = Replace(Space(Times), " ", Source)
    End Function

    ''' <summary>
    ''' Sets vslno on every transdata line of the current company and CurAcYear from its
    ''' vouchertype, all in one transaction. The order is receipts 1, payments 2, Sales 3, Debit
    ''' Note 4, Purchase Return 5, Purchase 6, Sales Return 7, Credit Note 8, Job Work 9 and Journal
    ''' 10, with cash and non-cash receipts and payments sharing a number. Voucher types not listed
    ''' keep their existing vslno. ArrangeLedgerViewVoucherSlNo writes the same column in another
    ''' order, so whichever routine ran last decides the numbering.
    ''' </summary>
    Public Sub ArrangeVoucherSlNo()
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)

        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        trn = con.BeginTransaction
        cmd.Transaction = trn
        ' The two parameters are added once and reused by every statement below, which only
        ' changes CommandText between executions.
        AddParam(cmd, "@compid", GeneralSetting.MyCompanyID)
        AddParam(cmd, "@year", CurAcYear)

        'SET Receipt VSLNO 1
        cmd.CommandText = "UPDATE transdata SET vslno=1 WHERE compid=@compid and year=@year and (vouchertype='Receipt' OR vouchertype='Cash Receipt')"
        ' The statements touch disjoint voucher types, so their order does not change the result,
        ' and a failure in any of them rolls back all the earlier ones.
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=2 WHERE compid=@compid and year=@year and (vouchertype='Payment' OR vouchertype='Cash Payment')"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=3 WHERE compid=@compid and year=@year and vouchertype='Sales'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=4 WHERE compid=@compid and year=@year and vouchertype='Debit Note'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=5 WHERE compid=@compid and year=@year and vouchertype='Purchase Return'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=6 WHERE compid=@compid and year=@year and vouchertype='Purchase'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=7 WHERE compid=@compid and year=@year and vouchertype='Sales Return'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=8 WHERE compid=@compid and year=@year and vouchertype='Credit Note'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=9 WHERE compid=@compid and year=@year and vouchertype='Job Work'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=10 WHERE compid=@compid and year=@year and vouchertype='Journal'"
        cmd.ExecuteNonQuery()
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Applies the ledger-view numbering in one transaction for the current company and CurAcYear:
    ''' Sales 1, receipts 2, Purchase 3, payments 4, Debit Note 5, Purchase Return 6, Sales Return
    ''' 7, Credit Note 8, Job Work 9 and Journal 10. Sales Return, Credit Note, Job Work and Journal
    ''' get the same numbers as in ArrangeVoucherSlNo, while the first six positions differ.
    ''' </summary>
    Public Sub ArrangeLedgerViewVoucherSlNo()
        On Error GoTo ErrHand
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        con = New SqlConnection(constr)

        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        Dim trn As SqlTransaction
        trn = con.BeginTransaction
        cmd.Transaction = trn
        AddParam(cmd, "@compid", GeneralSetting.MyCompanyID)
        AddParam(cmd, "@year", CurAcYear)

        'SET Sales VSLNO 1
        cmd.CommandText = "UPDATE transdata SET vslno=1 WHERE compid=@compid and year=@year and vouchertype='Sales'"
        cmd.ExecuteNonQuery()

        'SET Receipt VSLNO 2
        cmd.CommandText = "UPDATE transdata SET vslno=2 WHERE compid=@compid and year=@year and (vouchertype='Receipt' OR vouchertype='Cash Receipt')"
        cmd.ExecuteNonQuery()

        'SET PURCHASE VSLNO 3
        cmd.CommandText = "UPDATE transdata SET vslno=3 WHERE compid=@compid and year=@year and vouchertype='Purchase'"
        cmd.ExecuteNonQuery()

        'SET PAYMENT VSLNO 4
        cmd.CommandText = "UPDATE transdata SET vslno=4 WHERE compid=@compid and year=@year and (vouchertype='Payment' OR vouchertype='Cash Payment')"
        cmd.ExecuteNonQuery()
        'SET DEBIT NOTE VSLNO 5
        cmd.CommandText = "UPDATE transdata SET vslno=5 WHERE compid=@compid and year=@year and vouchertype='Debit Note'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=6 WHERE compid=@compid and year=@year and vouchertype='Purchase Return'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=7 WHERE compid=@compid and year=@year and vouchertype='Sales Return'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=8 WHERE compid=@compid and year=@year and vouchertype='Credit Note'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=9 WHERE compid=@compid and year=@year and vouchertype='Job Work'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE transdata SET vslno=10 WHERE compid=@compid and year=@year and vouchertype='Journal'"
        cmd.ExecuteNonQuery()
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
ErrHand:
        If trn IsNot Nothing Then trn.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Adds a named parameter with AddWithValue, which infers the SQL type from the .NET value.
    ''' Nothing is replaced with an empty string first, so a missing value is sent as empty text
    ''' rather than left out. Every formatted date in the routines above therefore reaches the
    ''' server as a string parameter.
    ''' </summary>
    Private Sub AddParam(ByVal cmd As SqlCommand, ByVal name As String, ByVal value As Object)
        If value Is Nothing Then
            value = ""
        End If
        cmd.Parameters.AddWithValue(name, value)
    End Sub

End Module
