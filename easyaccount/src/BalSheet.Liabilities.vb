' Fills the balance sheet's liabilities grid for the current company and accounting year, with
' transactions counted up to a given date. One open connection drives three nested levels: main
' groups whose SubPrimary is 'Liabilities', in SortNo order; under each, a sub row for the group's
' name; and under that, one row per ledger. At each level, opening balances split by Dr/Cr are
' netted against the credit-minus-debit sum of transactions dated up to ToDate, and the result is
' written as a positive amount with a Dr or Cr side. TrBalGrpType sets the depth: "Group" stops at
' main rows, "SubGroup" stops at sub rows, and any other value lists ledgers too. A final pass
' hides rows with no positive amount and counts the visible ones in DGVLRows.
Imports easyaccount.ConstModule
Imports easyaccount.LedgerPosting
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.CompSetModule
Imports easyaccount.LedgerModule
Imports easyaccount.GeneralSetting

Partial Public Class BalSheet
  Inherits System.Windows.Forms.Form

#Region "Load Liabilities Data in Grid View"

  ''' <summary>
  ''' The result lives in DGVLiabilities and DGVLRows, and the only Return gives Nothing, so callers
  ''' read the grid afterwards. ToDate limits only the transaction sums; opening balances come from
  ''' the year rows whatever the date.
  ''' </summary>
  Private Function LoadLiabilitiesData(ByVal ToDate As DateTime) As Object

    ' RowC holds the index of the row added last. Each child level increments it before Rows.Add
    ' so that it matches the new row. The increment after each main group's block makes it equal
    ' Rows.Count, which is the index the next main row will get.
    Dim RowC As Integer = 0
    Dim ConnStr As String
    ' The connection string is read from the application settings key MyConnectionString at every
    ' call.
    ConnStr = ConfigurationManager.AppSettings("MyConnectionString")

    ' The Using block closes the connection on every exit, including exceptions. The readers
    ' opened below overlap on this one connection, and SqlClient allows that only when the
    ' connection string enables multiple active result sets.
    Using SRConn As New SqlConnection(ConnStr)
      SRConn.Open()

      '*************Show Balance Sheet Left Side  Data from Here
      Me.DGVLiabilities.Rows.Clear()

      ' The joins to LedgerMast and LedgerMastYear keep only groups that have at least one ledger
      ' with a row for this year and company. GROUP BY then collapses those ledger rows to one row
      ' per group.
      Dim cmdGroupSearch As New SqlCommand("SELECT GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo " & _
                                         "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                         "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                         "WHERE GrpMast.SubPrimary='Liabilities' and (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) " & _
                                         "GROUP BY GrpMast.GroupID, GrpMast.SubGroup, GrpMast.SortNo ORDER BY GrpMast.SortNo", SRConn)
      ' If() replaces a Nothing year with an empty string, so the parameter is always bound to a
      ' value; every query below binds the year the same way.
      cmdGroupSearch.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
      cmdGroupSearch.Parameters.AddWithValue("@CompID", MyCompanyID)

      ' This reader stays open for the whole loop while the nested commands run on SRConn. It is
      ' closed only after the last group.
      Dim SRUGroup As SqlDataReader = cmdGroupSearch.ExecuteReader()

      '*******Here Search Started for Liabilities Group
      If SRUGroup.HasRows Then
        While SRUGroup.Read()  ' Here Main Group Start
          With Me.DGVLiabilities

            ' The main group row takes the SubGroup text in DarkGoldenrod and stores the group ID
            ' for later lookups. Its amount goes in lamountcol and its side in LgrpPlusCol, unlike
            ' the lower rows.
            .Rows.Add()
            .Item("LiabilitiesCol", RowC).Value = SRUGroup("subgroup")
            .Item("LiabilitiesCol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod
            .Item("lgroupidcol", RowC).Value = SRUGroup("groupid")

            Dim GrpDrOpBal As Decimal = 0D
            Dim GrpCrOpBal As Decimal = 0D
            Dim GrpBalAmt As Decimal = 0D

            ' SUM without GROUP BY returns exactly one row even when no ledger matches, and its
            ' value is then NULL. That is why the IsDBNull check falls back to 0.
            Dim SRUGroupDrOpBal As SqlCommand = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal " & _
                                                              "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                              "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                                              "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) " & _
                                                              "AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Dr')", SRConn)
            SRUGroupDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            SRUGroupDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)
            SRUGroupDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroup("GroupID"))
            Dim SRUDrLoadVar As SqlDataReader = SRUGroupDrOpBal.ExecuteReader()

            With SRUDrLoadVar
              If .HasRows = True Then
                .Read()

                'Here Check Validation for SRUDrLoadVar("OPBALANCE") Column having null value otherwise 
                If Not IsDBNull(SRUDrLoadVar("dropbal")) Then
                  GrpDrOpBal = SRUDrLoadVar("dropbal")
                Else
                  GrpDrOpBal = 0D
                End If
              End If
              .Close()
            End With

            ' The command variable is reused for the Cr-side opening total, with the same filters
            ' and the same NULL handling.
            SRUGroupDrOpBal = New SqlCommand("SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal " & _
                                         "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                         "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                         "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID) " & _
                                         "AND (GrpMast.GroupID = @GroupID) AND (LedgerMastYear.DrCr = 'Cr')", SRConn)
            SRUGroupDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            SRUGroupDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)
            SRUGroupDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroup("GroupID"))
            SRUDrLoadVar = SRUGroupDrOpBal.ExecuteReader()

            With SRUDrLoadVar
              If .HasRows = True Then
                .Read()

                'Here Check Validation for SRUDrLoadVar("OPBALANCE") Column having null value otherwise 
                If Not IsDBNull(SRUDrLoadVar("cropbal")) Then
                  GrpCrOpBal = SRUDrLoadVar("cropbal")
                Else
                  GrpCrOpBal = 0D
                End If
              End If
              .Close()
            End With

            ' Credit minus debit means a positive BALAMT is credit-heavy. Because of GROUP BY, no
            ' row comes back when the group has no transactions up to ToDate, HasRows is false and
            ' GrpBalAmt keeps 0.
            SRUGroupDrOpBal = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData " & _
                                           "INNER JOIN LedgerMast ON LedgerMast.LedgerID=Transdata.LedgerID INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                           "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year " & _
                                           "AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", SRConn)
            SRUGroupDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroup("groupid"))
            ' .Date drops the time part, so the comparison is against the start of ToDate's day.
            SRUGroupDrOpBal.Parameters.AddWithValue("@ToDate", ToDate.Date)
            SRUGroupDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            SRUGroupDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)

            SRUDrLoadVar = SRUGroupDrOpBal.ExecuteReader()

            With SRUDrLoadVar
              If .HasRows = True Then
                .Read()
                GrpBalAmt = SRUDrLoadVar("balamt")
              End If
              .Close()
            End With

            ' A positive transaction balance adds to the credit opening. Example: CrOp 500, DrOp
            ' 200, BalAmt 300 gives 500+300 > 200, so the row shows 600 Cr. With DrOp 1000
            ' instead, the ElseIf gives 1000-800 = 200 Dr. When the two sides are exactly equal,
            ' no amount is written.
            If GrpBalAmt > 0 Then
              If GrpBalAmt + GrpCrOpBal > GrpDrOpBal Then
                .Item("lamountcol", RowC).Value = FormatNumber((GrpCrOpBal + GrpBalAmt) - GrpDrOpBal, 2)
                .Item("LgrpPlusCol", RowC).Value = "Cr"
                .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod

              ElseIf GrpDrOpBal > (GrpCrOpBal + GrpBalAmt) Then
                .Item("lamountcol", RowC).Value = FormatNumber(GrpDrOpBal - (GrpBalAmt + GrpCrOpBal), 2)
                .Item("LgrpPlusCol", RowC).Value = "Dr"
                .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod
              End If

            ElseIf GrpBalAmt < 0 Then
              If (Math.Abs(GrpBalAmt) + GrpDrOpBal) > GrpCrOpBal Then
                .Item("lamountcol", RowC).Value = FormatNumber((Math.Abs(GrpBalAmt) + GrpDrOpBal) - GrpCrOpBal, 2)
                .Item("LgrpPlusCol", RowC).Value = "Dr"
                .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod

              ElseIf GrpCrOpBal > (GrpDrOpBal + Math.Abs(GrpBalAmt)) Then
                .Item("lamountcol", RowC).Value = FormatNumber(GrpCrOpBal - (Math.Abs(GrpBalAmt) + GrpDrOpBal), 2)
                .Item("LgrpPlusCol", RowC).Value = "Cr"
                .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod
              End If

            ElseIf GrpCrOpBal < GrpDrOpBal Then
              .Item("lamountcol", RowC).Value = FormatNumber(GrpDrOpBal - GrpCrOpBal, 2)
              .Item("LgrpPlusCol", RowC).Value = "Dr"
              .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod

            ElseIf GrpCrOpBal > GrpDrOpBal Then
              .Item("lamountcol", RowC).Value = FormatNumber(GrpCrOpBal - GrpDrOpBal, 2)
              .Item("LgrpPlusCol", RowC).Value = "Cr"
              .Item("lamountcol", RowC).Style.ForeColor = Drawing.Color.DarkGoldenrod
            End If
            ' DoEvents lets the form repaint and handle input between the many round trips. It
            ' runs once per grid row at every level.
            My.Application.DoEvents()

            ' The depth setting is checked here and again before ledgers are listed. "Group" skips
            ' everything nested below.
            If TrBalGrpType <> "Group" Then
              ' This query filters on both the SubGroup and the GroupID of the outer row, so it
              ' can only return that same group ID, with one row per distinct GroupName.
              Dim SRUGroupLedger As New SqlCommand( _
               "SELECT GrpMast.GroupID, GrpMast.GroupName " & _
                                          "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                          "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                          "WHERE GrpMast.SubGroup=@SubGroup and GrpMast.GroupID=@GroupID AND LedgerMastYear.Year =@Year " & _
                                          "AND LedgerMast.CompID = @CompID GROUP BY GrpMast.GroupID, GrpMast.GroupName", SRConn)
              SRUGroupLedger.Parameters.AddWithValue("@SubGroup", SRUGroup("SubGroup"))
              SRUGroupLedger.Parameters.AddWithValue("@GroupID", SRUGroup("GroupID"))
              SRUGroupLedger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
              SRUGroupLedger.Parameters.AddWithValue("@CompID", MyCompanyID)

              Dim SRUGroupLedg As SqlDataReader = SRUGroupLedger.ExecuteReader()

              If SRUGroupLedg.HasRows Then

                While SRUGroupLedg.Read()

                  ' A null GroupName skips the sub row. The ElseIf further down then lists the
                  ' ledgers directly under the main row.
                  If Not IsDBNull(SRUGroupLedg("groupname")) Then

                    With Me.DGVLiabilities
                      ' Incrementing before Rows.Add keeps RowC equal to the index of the row just
                      ' appended.
                      RowC += 1
                      .Rows.Add()
                      ' The name is prefixed with the CurBalance.Replicate result for 5 spaces;
                      ' ledger rows pass 10 instead, so the three levels line up differently.
                      .Item("LiabilitiesCol", RowC).Value = CurBalance.Replicate(" ", 5) & SRUGroupLedg("groupname")
                      .Item("LiabilitiesCol", RowC).Style.ForeColor = Drawing.Color.Blue
                      .Item("lgroupidcol", RowC).Value = SRUGroupLedg("groupid")
                      ' The flag is stored as the text "False" here and "True" on ledger rows;
                      ' main rows leave it unset.
                      .Item("LIsLedgerRowcol", RowC).Value = "False"

                      Dim GrpLDrOpBal As Decimal = 0D
                      Dim GrpLCrOpBal As Decimal = 0D
                      Dim GrpLBalAmt As Decimal = 0D

                      ' The group ID bound here comes from a row filtered to the outer group's ID.
                      ' The opening and transaction totals are therefore the same figures as on
                      ' the main row, written to lledtotcol and lpluscol in blue.
                      Dim SRUGroupNameDrOpBal As SqlCommand = New SqlCommand( _
                "SELECT SUM(LedgerMastYear.OpBalance) AS DrOpBal " & _
                                                                "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                                "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                                                "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID" & _
                                                                ") AND (GrpMast.GroupID = @GroupID" & _
                                                                ") AND (LedgerMastYear.DrCr = 'Dr')", SRConn)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroupLedg("GroupID"))
                      Dim SRUGroupNameDrLoadVar As SqlDataReader = SRUGroupNameDrOpBal.ExecuteReader()

                      With SRUGroupNameDrLoadVar
                        If .HasRows = True Then
                          .Read()

                          'Here Check Validation for SRUDrLoadVar("OPBALANCE") Column having null value otherwise 
                          If Not IsDBNull(SRUGroupNameDrLoadVar("dropbal")) Then
                            GrpLDrOpBal = SRUGroupNameDrLoadVar("dropbal")
                          Else
                            GrpLDrOpBal = 0D
                          End If
                        End If
                        .Close()
                      End With

                      SRUGroupNameDrOpBal = New SqlCommand( _
              "SELECT SUM(LedgerMastYear.OpBalance) AS CrOpBal " & _
                                                                    "FROM GrpMast INNER JOIN LedgerMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                                    "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                                                                    "WHERE (LedgerMastYear.Year = @Year) AND (LedgerMast.CompID = @CompID" & _
                                                                    ") AND (GrpMast.GroupID = @GroupID" & _
                                                                    ") AND (LedgerMastYear.DrCr = 'Cr')", SRConn)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroupLedg("GroupID"))
                      SRUGroupNameDrLoadVar = SRUGroupNameDrOpBal.ExecuteReader()

                      With SRUGroupNameDrLoadVar
                        If .HasRows = True Then
                          .Read()

                          'Here Check Validation for SRUDrLoadVar("OPBALANCE") Column having null value otherwise 
                          If Not IsDBNull(SRUGroupNameDrLoadVar("cropbal")) Then
                            GrpLCrOpBal = SRUGroupNameDrLoadVar("cropbal")
                          Else
                            GrpLCrOpBal = 0D
                          End If
                        End If
                        .Close()
                      End With

                      '*******'dim here get Group Sum

                      SRUGroupNameDrOpBal = New SqlCommand("SELECT SUM(TransData.Credit - TransData.Debit) AS BALAMT FROM TransData " & _
                                                     "INNER JOIN LedgerMast ON TransData.LedgerID = LedgerMast.LedgerID " & _
                                                     "INNER JOIN GrpMast ON GrpMast.GroupID = LedgerMast.GroupID " & _
                                                     "WHERE grpmast.groupid=@GroupID and transdata.date <= @ToDate and transdata.Year =@Year" & _
                                                     " AND LedgerMast.CompID =@CompID GROUP BY GrpMast.SubGroup", SRConn)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@GroupID", SRUGroupLedg("groupid"))
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@ToDate", ToDate.Date)
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                      SRUGroupNameDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)

                      SRUGroupNameDrLoadVar = SRUGroupNameDrOpBal.ExecuteReader()

                      With SRUGroupNameDrLoadVar
                        If .HasRows = True Then
                          .Read()

                          ' Unlike the main-row version, this read checks BALAMT for NULL before
                          ' assigning it.
                          If Not IsDBNull(SRUGroupNameDrLoadVar("balamt")) Then
                            GrpLBalAmt = SRUGroupNameDrLoadVar("balamt")
                          Else
                            GrpLBalAmt = 0D
                          End If
                        End If
                        .Close()
                      End With

                      '****Here Find Coution for Groups main heading

                      If GrpLBalAmt > 0 Then
                        If GrpLBalAmt + GrpLCrOpBal > GrpLDrOpBal Then
                          .Item("lledtotcol", RowC).Value = FormatNumber((GrpLCrOpBal + GrpLBalAmt) - GrpLDrOpBal, 2)
                          .Item("lpluscol", RowC).Value = "Cr"
                          .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue

                        ElseIf GrpLDrOpBal > (GrpLCrOpBal + GrpLBalAmt) Then
                          .Item("lledtotcol", RowC).Value = FormatNumber(GrpLDrOpBal - (GrpLBalAmt + GrpLCrOpBal), 2)
                          .Item("lpluscol", RowC).Value = "Dr"
                          .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue
                        End If

                      ElseIf GrpLBalAmt < 0 Then
                        If (Math.Abs(GrpLBalAmt) + GrpLDrOpBal) > GrpLCrOpBal Then
                          .Item("lledtotcol", RowC).Value = FormatNumber((Math.Abs(GrpLBalAmt) + GrpLDrOpBal) - GrpLCrOpBal, 2)
                          .Item("lpluscol", RowC).Value = "Dr"
                          .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue

                        ElseIf GrpLCrOpBal > (GrpLDrOpBal + Math.Abs(GrpLBalAmt)) Then
                          .Item("lledtotcol", RowC).Value = FormatNumber(GrpLCrOpBal - (Math.Abs(GrpLBalAmt) + GrpLDrOpBal), 2)
                          .Item("lpluscol", RowC).Value = "Cr"
                          .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue
                        End If

                      ElseIf GrpLCrOpBal < GrpLDrOpBal Then
                        .Item("lledtotcol", RowC).Value = FormatNumber(GrpLDrOpBal - GrpLCrOpBal, 2)
                        .Item("lpluscol", RowC).Value = "Dr"
                        .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue

                      ElseIf GrpLCrOpBal > GrpLDrOpBal Then
                        .Item("lledtotcol", RowC).Value = FormatNumber(GrpLCrOpBal - GrpLDrOpBal, 2)
                        .Item("lpluscol", RowC).Value = "Cr"
                        .Item("lledtotcol", RowC).Style.ForeColor = Drawing.Color.Blue
                      End If
                      My.Application.DoEvents()

                      ' Ledger rows are listed for any depth other than "SubGroup". The outer
                      ' main-group ID selects them, which is the same ID the sub row carries.
                      If TrBalGrpType <> "SubGroup" Then

                        ' This returns one row per ledger's year record in the group, with its
                        ' single opening balance and its Dr/Cr side.
                        Dim SRUSubGroupLedger As New SqlCommand( _
                              "SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr " & _
                              "FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID " & _
                              "WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year" & _
                              " AND LedgerMAst.CompID =@CompID" & _
                              " GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", SRConn)
                        SRUSubGroupLedger.Parameters.AddWithValue("@GroupID", SRUGroup("GroupID"))
                        SRUSubGroupLedger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SRUSubGroupLedger.Parameters.AddWithValue("@CompID", MyCompanyID)

                        Dim SRUSubGroupLedg As SqlDataReader = SRUSubGroupLedger.ExecuteReader()

                        If SRUSubGroupLedg.HasRows Then

                          While SRUSubGroupLedg.Read()

                            ' Each ledger row follows the same increment-then-add rule, so RowC
                            ' tracks the new row.
                            RowC += 1
                            .Rows.Add()
                            .Item("LiabilitiesCol", RowC).Value = CurBalance.Replicate(" ", 10) & SRUSubGroupLedg("ledgername")
                            .Item("lledgeridcol", RowC).Value = SRUSubGroupLedg("ledgerid")
                            .Item("lIsLedgerRowcol", RowC).Value = "True"

                            Dim LedOpbal As Decimal = 0D
                            Dim LedCrOpBal As Decimal = 0D
                            Dim BalAmt As Decimal = 0D

                            ' DrCr decides which side the opening balance counts on. Any value
                            ' other than "Dr" or "Cr" leaves both at 0, so only transactions
                            ' count.
                            If SRUSubGroupLedg("DrCr") = "Dr" Then
                              LedOpbal = SRUSubGroupLedg("opbalance")
                              LedCrOpBal = 0
                            ElseIf SRUSubGroupLedg("DrCr") = "Cr" Then
                              LedOpbal = 0D
                              LedCrOpBal = SRUSubGroupLedg("opbalance")
                            End If

                            ' This per-ledger sum filters on TransData.CompID and has no GROUP BY.
                            ' It always returns one row, which is NULL when the ledger has no
                            ' transactions up to ToDate.
                            SRUGroupDrOpBal = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData " & _
                                                           "WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year" & _
                                                           " AND TransData.CompID =@CompID", SRConn)
                            SRUGroupDrOpBal.Parameters.AddWithValue("@LedgerID", SRUSubGroupLedg("ledgerid"))
                            SRUGroupDrOpBal.Parameters.AddWithValue("@ToDate", ToDate.Date)
                            SRUGroupDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            SRUGroupDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)

                            SRUDrLoadVar = SRUGroupDrOpBal.ExecuteReader()

                            With SRUDrLoadVar
                              If .HasRows = True Then
                                .Read()

                                If Not IsDBNull(SRUDrLoadVar("balamt")) Then
                                  BalAmt = SRUDrLoadVar("balamt")
                                Else
                                  BalAmt = 0D
                                End If
                              End If
                              .Close()
                            End With

                            ' Only one of the two openings can be nonzero, so each branch looks at
                            ' a single side. Example: BalAmt 300 with CrOp 200 gives 500 Cr. With
                            ' DrOp 500 it gives 500-300 = 200 Dr, and with DrOp 300 the sides
                            ' cancel and no amount is written.
                            If BalAmt > 0 Then
                              If LedCrOpBal > 0 Then
                                .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal + BalAmt, 2)
                                .Item("lpluscol", RowC).Value = "Cr"

                              ElseIf LedOpbal > 0 Then
                                If BalAmt > LedOpbal Then
                                  .Item("lledtotcol", RowC).Value = FormatNumber(BalAmt - LedOpbal, 2)
                                  .Item("lpluscol", RowC).Value = "Cr"
                                ElseIf BalAmt < LedOpbal Then
                                  .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal - BalAmt, 2)
                                  .Item("lpluscol", RowC).Value = "Dr"
                                End If

                              Else
                                .Item("lledtotcol", RowC).Value = FormatNumber(BalAmt, 2)
                                .Item("lpluscol", RowC).Value = "Cr"
                              End If
                            ElseIf BalAmt < 0 Then
                              If LedCrOpBal > 0 Then
                                If Math.Abs(BalAmt) > LedCrOpBal Then
                                  .Item("lledtotcol", RowC).Value = FormatNumber(Math.Abs(BalAmt) - LedCrOpBal, 2)
                                  .Item("lpluscol", RowC).Value = "Dr"
                                ElseIf Math.Abs(BalAmt) < LedCrOpBal Then
                                  .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal - Math.Abs(BalAmt), 2)
                                  .Item("lpluscol", RowC).Value = "Cr"
                                End If

                              ElseIf LedOpbal > 0 Then
                                .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal + Math.Abs(BalAmt), 2)
                                .Item("lpluscol", RowC).Value = "Dr"
                              Else
                                .Item("lledtotcol", RowC).Value = FormatNumber(Math.Abs(BalAmt), 2)
                                .Item("lpluscol", RowC).Value = "Dr"
                              End If

                            Else
                              If LedOpbal > 0 Then
                                .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal, 2)
                                .Item("lpluscol", RowC).Value = "Dr"
                              ElseIf LedCrOpBal > 0 Then
                                .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal, 2)
                                .Item("lpluscol", RowC).Value = "Cr"
                              End If
                            End If
                            My.Application.DoEvents()

                            '*****  Ledger Group wise ends here

                          End While
                        End If
                        ' Closing the ledger reader releases it before the next sub-row iteration
                        ' opens another reader on the same connection.
                        SRUSubGroupLedg.Close()
                      End If

                    End With

                  ElseIf TrBalGrpType <> "SubGroup" Then

                    '*********************Here For Ledger ID wise Value *****************
                    Dim SRUSubGroupLedger As New SqlCommand("SELECT LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMAst.LedgerID=LedgerMastYear.LedgerID WHERE LedgerMast.GroupID=@GroupID and LedgerMAstYEar.Year =@Year" & _
                        " AND LedgerMAst.CompID =@CompID GROUP BY LedgerMastYear.LedgerID, LedgerMast.LedgerNAme, LedgerMastYEar.OpBalance, LedgerMastYear.DrCr", SRConn)
                    SRUSubGroupLedger.Parameters.AddWithValue("@GroupID", SRUGroup("GroupID"))
                    SRUSubGroupLedger.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    SRUSubGroupLedger.Parameters.AddWithValue("@CompID", MyCompanyID)

                    Dim SRUSubGroupLedg As SqlDataReader = SRUSubGroupLedger.ExecuteReader()

                    If SRUSubGroupLedg.HasRows Then

                      While SRUSubGroupLedg.Read()

                        RowC += 1
                        .Rows.Add()
                        .Item("LiabilitiesCol", RowC).Value = CurBalance.Replicate(" ", 10) & _
                                       SRUSubGroupLedg("ledgername")
                        .Item("lledgeridcol", RowC).Value = SRUSubGroupLedg("ledgerid")
                        .Item("lIsLedgerRowcol", RowC).Value = "True"

                        Dim LedOpbal As Decimal = 0D
                        Dim LedCrOpBal As Decimal = 0D
                        Dim BalAmt As Decimal = 0D

                        If SRUSubGroupLedg("DrCr") = "Dr" Then
                          LedOpbal = SRUSubGroupLedg("opbalance")
                          LedCrOpBal = 0
                        ElseIf SRUSubGroupLedg("DrCr") = "Cr" Then
                          LedOpbal = 0D
                          LedCrOpBal = SRUSubGroupLedg("opbalance")
                        End If
                        SRUGroupDrOpBal = New SqlCommand("SELECT SUM(transdata.credit-transdata.debit)BALAMT FROM TransData " & _
                                                       "WHERE LedgerID=@LedgerID and transdata.date <= @ToDate and transdata.Year =@Year" & _
                                                       " AND TransData.CompID =@CompID", SRConn)
                        SRUGroupDrOpBal.Parameters.AddWithValue("@LedgerID", SRUSubGroupLedg("ledgerid"))
                        SRUGroupDrOpBal.Parameters.AddWithValue("@ToDate", ToDate.Date)
                        SRUGroupDrOpBal.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SRUGroupDrOpBal.Parameters.AddWithValue("@CompID", MyCompanyID)

                        SRUDrLoadVar = SRUGroupDrOpBal.ExecuteReader()

                        With SRUDrLoadVar
                          If .HasRows = True Then
                            .Read()

                            If Not IsDBNull(SRUDrLoadVar("balamt")) Then
                              BalAmt = SRUDrLoadVar("balamt")
                            Else
                              BalAmt = 0D
                            End If
                          End If
                          .Close()
                        End With

                        ' The netting rules are identical to the nested ledger rows; see the
                        ' worked figures there.
                        If BalAmt > 0 Then
                          If LedCrOpBal > 0 Then
                            .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal + BalAmt, 2)
                            .Item("lpluscol", RowC).Value = "Cr"

                          ElseIf LedOpbal > 0 Then
                            If BalAmt > LedOpbal Then
                              .Item("lledtotcol", RowC).Value = FormatNumber(BalAmt - LedOpbal, 2)
                              .Item("lpluscol", RowC).Value = "Cr"
                            ElseIf BalAmt < LedOpbal Then
                              .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal - BalAmt, 2)
                              .Item("lpluscol", RowC).Value = "Dr"
                            End If

                          Else
                            .Item("lledtotcol", RowC).Value = FormatNumber(BalAmt, 2)
                            .Item("lpluscol", RowC).Value = "Cr"
                          End If

                        ElseIf BalAmt < 0 Then
                          If LedCrOpBal > 0 Then
                            If Math.Abs(BalAmt) > LedCrOpBal Then
                              .Item("lledtotcol", RowC).Value = FormatNumber(Math.Abs(BalAmt) - LedCrOpBal, 2)
                              .Item("lpluscol", RowC).Value = "Dr"
                            ElseIf Math.Abs(BalAmt) < LedCrOpBal Then
                              .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal - Math.Abs(BalAmt), 2)
                              .Item("lpluscol", RowC).Value = "Cr"
                            End If

                          ElseIf LedOpbal > 0 Then
                            .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal + Math.Abs(BalAmt), 2)
                            .Item("lpluscol", RowC).Value = "Dr"
                          Else
                            .Item("lledtotcol", RowC).Value = FormatNumber(Math.Abs(BalAmt), 2)
                            .Item("lpluscol", RowC).Value = "Dr"
                          End If

                        Else
                          If LedOpbal > 0 Then
                            .Item("lledtotcol", RowC).Value = FormatNumber(LedOpbal, 2)
                            .Item("lpluscol", RowC).Value = "Dr"
                          ElseIf LedCrOpBal > 0 Then
                            .Item("lledtotcol", RowC).Value = FormatNumber(LedCrOpBal, 2)
                            .Item("lpluscol", RowC).Value = "Cr"
                          End If
                        End If
                        My.Application.DoEvents()

                        '*****  Ledger Group wise Coution ends here

                      End While
                    End If
                    SRUSubGroupLedg.Close()
                  End If

                End While  ' Here Second Group end
              End If
              ' The sub-row reader is closed only when it was opened, that is, when the depth is
              ' not "Group".
              SRUGroupLedg.Close()
            End If

            ' After a main group and its children, this makes RowC equal Rows.Count. The next main
            ' row's Rows.Add then lands at that index.
            RowC += 1

            '***** here end of group
          End With
        End While  ' Here Second Group end
      End If
      ' The outer group reader is closed before the visibility pass, which works only on the grid.
      SRUGroup.Close()

      ' DGVLRows is reset and then counts only the rows left visible, so it is the visible row
      ' count for this grid.
      DGVLRows = 0

      With Me.DGVLiabilities
        For intI As Integer = 0 To .RowCount - 1
          ' Columns 1 and 3 are addressed by index. Every amount written above is a positive
          ' FormatNumber string, with the side kept in a separate column. A cell never written is
          ' Nothing, which CDec turns into 0, so rows whose balance netted to zero hide.
          If (CDec(.Item(1, intI).Value) > 0) Or (CDec(.Item(3, intI).Value) > 0) Then
            .Rows(intI).Visible = True
            DGVLRows = DGVLRows + 1
            ' lvisiblecol records the visibility as a Boolean in the row itself.
            .Item("lvisiblecol", intI).Value = True
          Else
            .Rows(intI).Visible = False
            .Item("lvisiblecol", intI).Value = False
          End If
        Next
      End With

    End Using
' Normal flow reaches this label after the Using block ends, so the function returns Nothing.
Exit_Here:
    Return Nothing

Err_DGVBalSheet:
    ' Error number 13 resumes at the following statement without a message. Any other error shows
    ' its number and description in a message box.
    If Err.Number = 13 Then
      Resume Next
    End If
    MsgBox(CStr(Err.Number) & " - " & Err.Description, MsgBoxStyle.OkOnly, Nothing)

  End Function

#End Region

End Class
