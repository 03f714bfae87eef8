' Updates item stock in the itemmaster table after kit production for the current company and
' year. Multiple-unit quantities are held as one decimal: the whole part counts main units, and
' the digits after the point count inner units, with unitnos inner units making one main unit.
' KitProInItemLess reads each kit production row and each kit component, and multiplies the
' component quantity by the produced quantity. It subtracts that amount from the component's
' curstock through ItemLess and writes the result with UpdateItem. It then calls
' UpdateCurStockValue, which revalues stock and stores each amount through UpdateStockAmount; both
' write helpers open their own connection and transaction.
Partial Module CurStockFunctions
    ''' <summary>
    ''' Returns FirstVal minus SecondVal for one item, each quantity in the unit named by FUName or
    ''' SUName, compared with the item's mainunit and innerunit columns. The result is built as
    ''' main.inner text and converted to Decimal on assignment. It stays 0 when the item row is
    ''' missing, when unittype is neither Multiple nor Single, or when the unit names match no
    ''' branch below.
    ''' </summary>
    Public Function ItemLess(ByVal FirstVal As Decimal, ByVal FUName As String, ByVal SecondVal As Decimal, ByVal SUName As String, ByVal ItemID As Integer) As Decimal
        Dim connectionString As String
        Dim Result As Decimal = 0
        Dim InnerResult As Decimal = 0
        ' The connection string comes from the MyConnectionString app setting, and MyCompanyID
        ' limits the lookup to the current company.
        connectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(connectionString)
            conn.Open()
            Dim query As String = "SELECT * FROM itemmaster WHERE itemid=@ItemID and CompID =@CompID"

            Dim cmd As New SqlClient.SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("@ItemID", ItemID)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim Rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Only the first matching row is read; its unitnos, mainunit and innerunit values
            ' drive every branch below.
            If Rdr.HasRows = True Then
                Rdr.Read()
                ' unittype picks the arithmetic: Multiple items split quantities into main and
                ' inner parts, and Single items subtract directly.
                If Rdr("unittype") = "Multiple" Then
                    If FUName = SUName Then
                        '----------------------------------------------------------------------
                        ' In 'FIRST UNIT NAME' & 'SECOND UNIT NAME' Both are the Inner or Main
                        '----------------------------------------------------------------------
                        If FUName = Rdr("mainunit") Then
                            '************************************************************************************
                            ' In Both 'FIRST UNIT NAME' & 'SECOND UNIT NAME' ----> 'MAIN' UNIT
                            '************************************************************************************
                            Dim MainValF As Decimal = 0
                            Dim MainValS As Decimal = 0
                            ' For a value of 1 or more, Mod by its whole part leaves the fraction,
                            ' so 5.3 gives 0.3; a value below 1 is already the fraction. Comparing
                            ' the two fractions decides whether the inner part must borrow.
                            If FirstVal >= 1 Then
                                MainValF = FirstVal Mod Int(FirstVal)
                            Else
                                MainValF = FirstVal
                            End If
                            If SecondVal >= 1 Then
                                MainValS = SecondVal Mod Int(SecondVal)
                            Else
                                MainValS = SecondVal
                            End If

                            If MainValF > MainValS Then
                                Dim MainVal As Decimal
                                MainVal = MainValF - MainValS
                                ' Keeps only the digits after the point, so a fraction difference
                                ' of 0.2 becomes the inner count 2; when the text has no point,
                                ' InStr returns 0 and the whole text is kept.
                                MainVal = Right(MainVal, CStr(MainVal).Length - InStr(MainVal, "."))
                                '----------------------------------
                                If Int(FirstVal) > Int(SecondVal) Then
                                    ' Example: 5.3 less 2.1 gives fractions 0.3 and 0.1, inner
                                    ' count 2 and whole difference 3, so 3.2.
                                    Result = Int(FirstVal) - Int(SecondVal)
                                    Result = Result & "." & MainVal
                                ElseIf Int(SecondVal) > Int(FirstVal) Then
                                    ' The second whole part is larger, so the whole difference is
                                    ' lowered by 1 and unitnos minus the inner count goes after
                                    ' the point: with unitnos 12, 2.3 less 5.1 gives -3 - 1 = -4
                                    ' and 12 - 2 = 10, the text -4.10.
                                    Result = Int(FirstVal) - Int(SecondVal) - 1
                                    InnerResult = Rdr("unitnos") - MainVal
                                    Result = Result & "." & InnerResult
                                Else
                                    ' Equal whole parts leave only the inner count, so 2.3 less
                                    ' 2.1 gives 0.2.
                                    Result = "0." & MainVal
                                End If
                            ElseIf MainValS > MainValF Then
                                Dim MainVal As Decimal
                                MainVal = MainValS - MainValF
                                ' Mirrors the branch above with the second fraction larger, so
                                ' MainVal holds the positive inner difference.
                                MainVal = Right(MainVal, CStr(MainVal).Length - InStr(MainVal, "."))
                                '----------------------------------
                                If Int(SecondVal) > Int(FirstVal) Then
                                    Result = Int(SecondVal) - Int(FirstVal)
                                    Result = Result & "." & MainVal
                                ElseIf Int(FirstVal) > Int(SecondVal) Then
                                    ' The first whole part is larger but its fraction is smaller,
                                    ' so one main unit is borrowed: with unitnos 12, 5.1 less 2.3
                                    ' gives 3 - 1 = 2 and 12 - 2 = 10, the text 2.10.
                                    Result = Int(FirstVal) - Int(SecondVal) - 1
                                    InnerResult = Rdr("unitnos") - MainVal
                                    Result = Result & "." & InnerResult
                                Else
                                    ' Equal whole parts with a larger second fraction give a
                                    ' negative inner-only result, so 2.1 less 2.3 gives -0.2.
                                    Result = "-0." & MainVal
                                End If
                            Else
                                ' Equal fractions cancel, so only the whole parts are subtracted:
                                ' 5.3 less 2.3 gives 3.
                                Result = Int(FirstVal) - Int(SecondVal)
                            End If
                        Else
                            '************************************************************************************
                            ' In Both 'FIRST UNIT NAME' & 'SECOND UNIT NAME' ----> 'INNER' UNIT
                            '************************************************************************************
                            Dim InnerValue As Decimal = 0
                            ' Reached whenever both names are equal and differ from mainunit,
                            ' whether or not they equal innerunit.
                            Dim MainValue As Decimal = 0
                            Dim SingleMainVal As Decimal = 0
                            '--------------------------------
                            ' Get in SINGLE with DECIMAL
                            '--------------------------------
                            InnerValue = FirstVal - SecondVal
                            '--------------------------------
                            ' TAKE THE INTERGER OF THE MAJOR
                            '--------------------------------
                            MainValue = Int(InnerValue / Rdr("unitnos"))
                            '--------------------------------
                            ' TAKE THE REMAINDER OF THE MINOR
                            '--------------------------------
                            SingleMainVal = InnerValue - (MainValue * Rdr("unitnos"))

                            ' Worked with unitnos 12: 30 less 5 inner units is 25, which is 2 main
                            ' units with 1 left over, so 2.1.
                            Result = MainValue & "." & SingleMainVal
                        End If
                    ElseIf FUName = Rdr("mainunit") And SUName = Rdr("innerunit") Then
                        '************************************************************************************
                        ' In 'FIRST UNIT NAME' ---> MAIN & 'SECOND UNIT NAME' ----> Inner
                        '************************************************************************************
                        Dim InnerValue As Decimal = 0
                        Dim MainValue As Decimal = 0
                        Dim SingleMainVal As Decimal = 0

                        If FirstVal >= 1 Then
                            ' A main-unit quantity is split into its whole part and its inner
                            ' digits, the same way as the branch above.
                            MainValue = FirstVal Mod Int(FirstVal)
                        Else
                            MainValue = FirstVal
                        End If
                        ' A whole FirstVal leaves 0 from Mod; that text has no point, so Right
                        ' keeps it and the inner count is 0.
                        MainValue = Right(MainValue, CStr(MainValue).Length - InStr(MainValue, "."))
                        ' Converts the first quantity wholly to inner units: 5.3 with unitnos 12
                        ' becomes 5 * 12 + 3 = 63.
                        MainValue = (Int(FirstVal) * Rdr("unitnos")) + MainValue

                        ' Both sides are now in inner units, so plain subtraction works: 63 less
                        ' 10 is 53.
                        InnerValue = MainValue - SecondVal
                        '------------------------------------------------------------
                        If InnerValue >= Rdr("unitnos") Then
                            ' With unitnos 12, 53 gives 4 main units and 53 - 48 = 5 inner units,
                            ' so 4.5.
                            Result = Int(InnerValue / Rdr("unitnos"))
                            '--------------------------------
                            ' TAKE THE REMAINDER OF THE MINOR
                            '--------------------------------
                            InnerResult = InnerValue - (Result * Rdr("unitnos"))
                            Result = Result & "." & InnerResult
                        Else
                            ' Below one main unit the difference is inner units only, so 7 becomes
                            ' 0.7.
                            Result = "0." & InnerValue
                        End If

                    ElseIf FUName = Rdr("innerunit") And SUName = Rdr("mainunit") Then
                        '************************************************************************************
                        ' In 'FIRST UNIT NAME' ---> INNER & 'SECOND UNIT NAME' ----> MAIN
                        '************************************************************************************
                        Dim InnerValue As Decimal = 0
                        Dim MainValue As Decimal = 0
                        Dim SingleMainVal As Decimal = 0

                        If SecondVal >= 1 Then
                            ' SecondVal is in main units, so its inner digits are split out before
                            ' it is converted.
                            MainValue = SecondVal Mod Int(SecondVal)
                        Else
                            MainValue = SecondVal
                        End If
                        MainValue = Right(MainValue, CStr(MainValue).Length - InStr(MainValue, "."))
                        ' Converts the main-unit second quantity to inner units and takes it from
                        ' the first quantity, already in inner units.
                        MainValue = (Int(SecondVal) * Rdr("unitnos")) + MainValue
                        InnerValue = FirstVal - MainValue

                        If InnerValue >= Rdr("unitnos") Then
                            ' Example with unitnos 12: 30 inner units less 1.0 main unit is 30 -
                            ' 12 = 18, giving 1 and 6, so 1.6.
                            Result = Int(InnerValue / Rdr("unitnos"))
                            '--------------------------------
                            ' TAKE THE REMAINDER OF THE MINOR
                            '--------------------------------
                            InnerResult = InnerValue - (Result * Rdr("unitnos"))
                            Result = Result & "." & InnerResult
                        ElseIf InnerValue < 0 Then
                            ' A negative difference keeps its sign in front of "main.inner".
                            InnerResult = -InnerValue - (Int(-InnerValue / Rdr("unitnos")) * Rdr("unitnos"))
                            ' With unitnos 12, 10 inner units less 1.0 main unit is -2, giving
                            ' -0.2, and a difference of -26 gives -2.2.
                            Result = "-" & Int(-InnerValue / Rdr("unitnos")) & "." & InnerResult
                        Else
                            ' Differences from 0 up to unitnos - 1 stay as inner units only, so 5
                            ' becomes 0.5.
                            Result = "0." & InnerValue
                        End If

                    End If
                ElseIf Rdr("unittype") = "Single" Then
                    ' Single-unit items have no inner part, so the quantities subtract directly.
                    Result = FirstVal - SecondVal
                End If
            End If
        End Using
        Return Result
    End Function
    '=============================================================

    Public Sub KitProInItemLess()
        ' For each kit production row of the current company and year, subtracts each component's
        ' use from that component's curstock, then revalues all stock. A component's use is its
        ' kit quantity times proqty, with inner units carried into main units so the inner part
        ' stays below unitnos.
        Dim connectionString As String
        connectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(connectionString)
            conn.Open()
            Dim query As String
            Dim cmd As SqlClient.SqlCommand
            Dim Rdr As SqlClient.SqlDataReader
            Dim MainVal As Decimal = 0
            Dim InnerVal As Decimal = 0

            Dim query1 As String
            Dim cmd1 As SqlClient.SqlCommand
            Dim Rdr1 As SqlClient.SqlDataReader

            Dim query2 As String
            Dim cmd2 As SqlClient.SqlCommand
            Dim Rdr2 As SqlClient.SqlDataReader

            query = "SELECT proqty, prounit, itemid FROM kitprosub WHERE CompID = @CompID AND Year = @Year"
            cmd = New SqlClient.SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Rdr = cmd.ExecuteReader
            If Rdr.HasRows = True Then
                While Rdr.Read
                    ' Loads the components of the kit whose id is the production row's itemid, in
                    ' slno order.
                    query1 = "SELECT * FROM kitmaster WHERE kitid=@KitID AND CompID = @CompID order by slno"
                    cmd1 = New SqlClient.SqlCommand(query1, conn)
                    cmd1.Parameters.AddWithValue("@KitID", Rdr("itemID"))
                    cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                    ' Rdr, Rdr1 and Rdr2 are open at the same time on this one connection, which
                    ' SqlClient allows only when the connection string enables multiple active
                    ' result sets.
                    Rdr1 = cmd1.ExecuteReader
                    If Rdr1.HasRows = True Then
                        While Rdr1.Read
                            If Rdr1("unittype") = "Multiple" Then
                                If Rdr1("qtyunit") = Rdr1("mainunit") Then
                                    ' A main-unit quantity is split into whole main units and the
                                    ' inner part DecExtract returns for it, and each is multiplied
                                    ' by proqty before whole main units are carried out of the
                                    ' inner total. If DecExtract gives 5 for 1.5, then with proqty
                                    ' 4 and unitnos 12 this gives 4 main and 20 inner, then 5 main
                                    ' and 8 inner.
                                    MainVal = Int(Rdr1("qty")) * Rdr("proQty")
                                    InnerVal = DecExtract(Rdr1("qty"), Rdr1("decimal")) * Rdr("proQty")
                                    MainVal = MainVal + Int(InnerVal / Rdr1("unitnos"))
                                    InnerVal = InnerVal Mod Rdr1("unitnos")

                                ElseIf Rdr1("qtyunit") = Rdr1("innerunit") Then
                                    ' An inner-unit quantity is multiplied out, then split into
                                    ' main and inner units. MainVal is still 0 from the reset
                                    ' after the previous component, so 10 inner units with proqty
                                    ' 3 and unitnos 12 give 2 main and 6 inner.
                                    InnerVal = Rdr1("qty") * Rdr("proQty")
                                    MainVal = MainVal + Int(InnerVal / Rdr1("unitnos"))
                                    InnerVal = InnerVal Mod Rdr1("unitnos")
                                End If
                            ElseIf Rdr1("unittype") = "Single" Then
                                ' Single-unit components hold the whole product in MainVal and
                                ' leave InnerVal at 0.
                                MainVal = Rdr1("qty") * Rdr("proQty")
                            End If

                            '-----------------------------------------------------------------------------------------------------------------

                            query2 = "SELECT * FROM itemmaster WHERE itemid=@ItemID AND CompID = @CompID"
                            ' Loads the component item itself for its current stock and unit
                            ' names.
                            cmd2 = New SqlClient.SqlCommand(query2, conn)
                            cmd2.Parameters.AddWithValue("@ItemID", Rdr1("itemid"))
                            cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Rdr2 = cmd2.ExecuteReader
                            If Rdr2.HasRows = True Then
                                Rdr2.Read()
                                If Rdr2("unittype") = "Multiple" Then
                                    ' Rebuilds the use as main.inner text from the two parts, so 5
                                    ' and 8 become 5.8, and subtracts it with both sides in the
                                    ' main unit. The stock that ItemLess returns is then written
                                    ' back.
                                    MainVal = ItemLess(Rdr2("curstock"), Rdr2("mainunit"), Int(MainVal) & "." & Int(InnerVal), Rdr2("mainunit"), Rdr2("itemid"))
                                    UpdateItem(Rdr2("itemid"), MainVal)
                                ElseIf Rdr2("unittype") = "Single" Then
                                    ' Single items subtract the plain product in their one unit.
                                    MainVal = ItemLess(Rdr2("curstock"), Rdr2("unit"), MainVal, Rdr2("unit"), Rdr2("itemid"))
                                    UpdateItem(Rdr2("itemid"), MainVal)
                                End If
                            End If
                            '-----------------------------------------------------------------------------------------------------------------
                            MainVal = 0
                            InnerVal = 0
                            '-----------------------------------------------------------------------------------------------------------------

                        End While

                    End If

                End While
            End If
            '-----------------------------------------------------------------------------------------------------------------
        End Using
        ' Runs after this connection is disposed, so values are recomputed from the curstock
        ' figures just written.
        UpdateCurStockValue()
    End Sub
    ''' <summary>
    ''' Values each item's current stock at its purchase rate, or at its sales rate when the
    ''' purchase rate is not above zero, and stores the value in curstockval. Items with no
    ''' itemmasteryear row for the year are not touched.
    ''' </summary>
    Public Sub UpdateCurStockValue()
        Dim connectectionstring As String
        connectectionstring = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(connectectionstring)
            conn.Open()
            Dim Qry As String
            Dim cmd As SqlClient.SqlCommand
            Dim Rdr As SqlClient.SqlDataReader
            Dim curPro As Decimal = 0
            Dim curProIn As Decimal = 0
            Dim ToAmt As Decimal = 0

            Qry = "SELECT ItemMaster.*, ItemMasterYear.OpStock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.CompID =@CompID and itemmasteryear.year=@Year order by itemmaster.itemid"
            cmd = New SqlClient.SqlCommand(Qry, conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            ' Each item is priced and written before the next row is read; UpdateStockAmount uses
            ' its own connection, so this reader can stay open meanwhile.
            Rdr = cmd.ExecuteReader
            If Rdr.HasRows = True Then
                While Rdr.Read

                    ' The whole part of curstock counts main units; for Multiple items,
                    ' DecExtract, given curstock and the item's decimal column, supplies the inner
                    ' count.
                    curPro = Int(Rdr("curstock"))
                    If Rdr("unittype") = "Multiple" Then
                        curProIn = DecExtract(Rdr("curstock"), Rdr("decimal"))
                    End If
                    '------------------------------------------------------------------
                    If Rdr("unittype") = "Multiple" Then
                        If Rdr("purchaserate") > 0 Then
                            If Rdr("mainunit") = Rdr("purper") Then
                                ' purper says which unit the rate is per. Per main unit, inner
                                ' units cost rate / unitnos: a stock of 5.3 at 120 with unitnos 12
                                ' and an inner part of 3 gives 5 * 120 + 3 * 10 = 630.
                                ToAmt = (curPro * Rdr("purchaserate")) + (curProIn * (Rdr("purchaserate") / Rdr("unitnos")))
                            ElseIf Rdr("innerunit") = Rdr("purper") Then
                                ' Rate per inner unit: a main unit is worth rate * unitnos, so 5.3
                                ' at 10 per inner unit with unitnos 12 and an inner part of 3
                                ' gives 5 * 10 * 12 + 3 * 10 = 630.
                                ToAmt = (curPro * Rdr("purchaserate") * Rdr("unitnos")) + (curProIn * Rdr("purchaserate"))
                            End If
                        Else
                            ' Mirrors the purchase branches, using salesrate with salesper to
                            ' choose the unit.
                            If Rdr("mainunit") = Rdr("salesper") Then
                                ToAmt = (curPro * Rdr("salesrate")) + (curProIn * (Rdr("salesrate") / Rdr("unitnos")))
                            ElseIf Rdr("innerunit") = Rdr("salesper") Then
                                ToAmt = (curPro * Rdr("salesrate") * Rdr("unitnos")) + (curProIn * Rdr("salesrate"))
                            End If
                        End If
                    Else
                        If Rdr("purchaserate") > 0 Then
                            ' Single items have no inner part, so only the whole part of curstock
                            ' is valued.
                            ToAmt = curPro * Rdr("purchaserate")
                        Else
                            ToAmt = curPro * Rdr("salesrate")
                        End If
                    End If
                    '------------------------------------------------------------------
                    UpdateStockAmount(Rdr("itemid"), ToAmt)
                    '------------------------------------------------------------------
                    curPro = 0
                    curProIn = 0
                    ToAmt = 0
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Writes the amount passed as Qty into curstockval for the item under the current company,
    ''' using its own connection and transaction.
    ''' </summary>
    Public Sub UpdateStockAmount(ByVal ItemID As Integer, ByVal Qty As Decimal)
        ' Any runtime error jumps to the handler at Err, which shows it in a message box and does
        ' not raise it, so UpdateCurStockValue goes on to the next item.
        On Error GoTo Err
        Dim connectionString As String
        Dim cmd As SqlClient.SqlCommand
        Dim myConn As SqlClient.SqlConnection
        connectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        myConn = New SqlClient.SqlConnection(connectionString)
        myConn.Open()
        cmd = New SqlClient.SqlCommand
        cmd.Connection = myConn
        Dim myTran As SqlClient.SqlTransaction
        myTran = myConn.BeginTransaction
        cmd.Transaction = myTran
        cmd.CommandText = "UPDATE itemmaster SET curstockval=@Qty WHERE itemid=@ItemID and compid=@CompID"
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        ' Val converts MyCompanyID to a Double before it is bound.
        cmd.Parameters.AddWithValue("@CompID", Val(MyCompanyID))
        cmd.ExecuteNonQuery()
        myTran.Commit()
        ' Cleared after the commit so that, if Close or Dispose then fails, the handler does not
        ' try to roll back a committed transaction.
        myTran = Nothing
        cmd = Nothing
        myConn.Close()
        myConn.Dispose()
        Exit Sub
Err:
        ' myTran is Nothing when the failure came before BeginTransaction or after the commit, and
        ' myConn is Nothing only when the connection was never created.
        If myTran IsNot Nothing Then myTran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If myConn IsNot Nothing Then myConn.Dispose()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as UpdateStockAmount but writes Qty into curstock; KitProInItemLess
    ''' passes it the stock that ItemLess returns.
    ''' </summary>
    Public Sub UpdateItem(ByVal ItemID As Integer, ByVal Qty As Decimal)
        ' Errors are shown in a message box and not raised, so a failed write leaves curstock as
        ' it was while KitProInItemLess carries on.
        On Error GoTo Err
        Dim connectionString As String
        Dim cmd As SqlClient.SqlCommand
        Dim myConn As SqlClient.SqlConnection
        connectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        myConn = New SqlClient.SqlConnection(connectionString)
        myConn.Open()
        cmd = New SqlClient.SqlCommand
        cmd.Connection = myConn
        Dim myTran As SqlClient.SqlTransaction
        myTran = myConn.BeginTransaction
        cmd.Transaction = myTran
        cmd.CommandText = "UPDATE itemmaster SET curstock=@Qty WHERE itemid=@ItemID and compid=@CompID"
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        cmd.Parameters.AddWithValue("@CompID", Val(MyCompanyID))
        cmd.ExecuteNonQuery()
        myTran.Commit()
        myTran = Nothing
        cmd = Nothing
        myConn.Close()
        myConn.Dispose()
        Exit Sub
Err:
        ' Rolling back the open transaction keeps a failed update from being committed.
        If myTran IsNot Nothing Then myTran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If myConn IsNot Nothing Then myConn.Dispose()
    End Sub
End Module
