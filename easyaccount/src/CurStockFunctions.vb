' Keeps per-item stock figures in the itemmaster table for the company in MyCompanyID, using the
' connection string in the MyConnectionString app setting. Items whose unittype is "Multiple" hold
' quantities as a decimal in "main.pieces" form: the integer part counts main units, the digits
' after the point (read by DecExtract) count inner pieces, and unitnos pieces make one main unit.
' UpdateDamageStock rebuilds each item's damage stock from the year's opening figure minus damage
' returns, and passes each result to UpdateDamageItem to store. ItemAdd adds two such quantities,
' and ClearCurStock zeroes an item's counts. The two writing routines show errors in a message box
' and do not raise them.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Module CurStockFunctions

    Public Sub ClearCurStock(ByVal ItemID As Integer, ByVal ItemName As String)
        ' Any error jumps to terror, which rolls back the transaction and shows the error number
        ' and text.
        On Error GoTo terror

        Dim tran As SqlTransaction
        Dim strConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim conn As New SqlConnection(strConnString)
        conn.Open()

        cmd = New SqlCommand
        cmd.Connection = conn
        tran = conn.BeginTransaction
        cmd.Transaction = tran

        ' The row must match the id, the name and the current company. A null name is sent as an
        ' empty string so the parameter always has a value.
        cmd.CommandText = "UPDATE itemmaster SET curstock='0', curstockval='0', curdamagestock='0' WHERE itemid=" & ItemID _
        & " and itemname=@itemname and compid=" & MyCompanyID
        cmd.Parameters.AddWithValue("@itemname", If(ItemName, ""))

        cmd.ExecuteNonQuery()

        tran.Commit()
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        ' Without this exit, a successful run would fall into the handler and show a message box.
        Exit Sub

terror:
        ' tran is still Nothing if the failure came before BeginTransaction, such as a failed
        ' Open, so there is nothing to roll back.
        If tran IsNot Nothing Then tran.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub
    ''' <summary>
    ''' Returns the digits after the decimal point as a whole number, which is the piece count of a
    ''' "main.pieces" value. For 5.07, Qty - Int(Qty) gives 0.07, and Right keeps "07", so the
    ''' result is 7. A whole number gives 0, because "0" has no point and Right keeps the whole
    ''' string.
    ''' </summary>
    Public Function DecExtract(ByVal Qty As Decimal, ByVal UnitNos As Integer) As Decimal

        Dim decRes As Decimal
        decRes = Qty - Int(Qty)
        decRes = Right(decRes, decRes.ToString.Length - InStr(decRes, "."))
        Return decRes

    End Function
    ''' <summary>
    ''' Recomputes curdamagestock for every item of the company. It starts from each item's opening
    ''' damage stock of the current year and subtracts the current year's damage returns. It always
    ''' returns Nothing.
    ''' </summary>
    Public Function UpdateDamageStock()
        Dim strConnString As String
        Dim decStockQty As Decimal
        Dim decDamageStock As Decimal
        decStockQty = 0
        decDamageStock = 0

        strConnString = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(strConnString)
            conn.Open()

            Dim sql As String

            ' Reads each item of the company with its itemmasteryear row for curAcyear, which
            ' supplies opdamagestock.
            sql = "SELECT itemmaster.*, itemmasteryear.opdamagestock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.CompID =" & MyCompanyID & " and itemmasteryear.year=@year order by itemmaster.itemid"

            Dim sqlDa As SqlDataReader

            Dim cmd = New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@year", If(curAcyear, ""))
            sqlDa = cmd.ExecuteReader

            If sqlDa.HasRows Then
                Do While sqlDa.Read

                    ' The main-unit part of the opening damage stock. For "Multiple" items the
                    ' pieces go into decDamageStock.
                    decStockQty = Int(sqlDa.Item("opdamagestock"))

                    If sqlDa.Item("unittype") = "Multiple" Then
                        decDamageStock = DecExtract(sqlDa.Item("opdamagestock"), sqlDa.Item("decimal"))
                    End If

                    Dim sql2 As String



                    ' Damage returns for this item and year. The query is built per outer row, and
                    ' its reader is closed before the outer reader moves on.
                    sql2 = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free " & _
                       "FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID" & _
                       " WHERE PurReturnMain.ReturnType = 'Damage Return' AND PurReturnDetail.CompID = " & MyCompanyID & " AND PurReturnDetail.Year = @year AND PurReturnDetail.ItemID =" & sqlDa.Item("itemid")

                    Dim sqlDa2 As SqlDataReader


                    Dim cmd2 = New SqlCommand(sql2, conn)
                    cmd2.Parameters.AddWithValue("@year", If(curAcyear, ""))
                    sqlDa2 = cmd2.ExecuteReader

                    If sqlDa2.HasRows Then
                        Do While sqlDa2.Read

                            If sqlDa.Item("unittype") = "Multiple" Then
                                ' A return in main units takes its whole part from the main count
                                ' and its piece digits from the pieces. The free quantity is
                                ' handled the same way.
                                If sqlDa2.Item("qtyunit") = sqlDa.Item("mainunit") Then
                                    decStockQty = decStockQty - Int(sqlDa2.Item("qty")) - Int(sqlDa2.Item("free"))
                                    decDamageStock = decDamageStock - DecExtract(sqlDa2.Item("qty"), sqlDa.Item("decimal"))
                                    decDamageStock = decDamageStock - DecExtract(sqlDa2.Item("free"), sqlDa.Item("decimal"))
                                ElseIf sqlDa2.Item("qtyunit") = sqlDa.Item("innerunit") Then
                                    ' A return in the inner unit is a plain piece count, so only
                                    ' the pieces drop. The pieces may go below nought here; the
                                    ' carry step further down settles this.
                                    decDamageStock = decDamageStock - Int(sqlDa2.Item("qty")) - Int(sqlDa2.Item("free"))
                                End If

                            Else
                                ' Single-unit items keep a plain quantity, so the returned qty and
                                ' free are subtracted directly.
                                decStockQty = decStockQty - sqlDa2.Item("qty") - sqlDa2.Item("free")
                            End If

                        Loop
                    End If
                    sqlDa2.Close()


                    If sqlDa.Item("unittype") = "Multiple" Then

                        ' Carries whole main units out of the piece count. With main 3, pieces -5
                        ' and unitnos 12, Int(-5/12) is -1, so main becomes 2 and pieces become 7,
                        ' giving 2.7.
                        decStockQty = decStockQty + Int(decDamageStock / sqlDa.Item("unitnos"))
                        decDamageStock = decDamageStock - Int(decDamageStock / sqlDa.Item("unitnos")) * sqlDa.Item("unitnos")
                        ' A stock below nought keeps both counts at or below nought: -2 and 7
                        ' pieces with unitnos 12 give -1 and -5.
                        If decStockQty < 0 And decDamageStock > 0 Then
                            decStockQty = decStockQty + 1
                            decDamageStock = decDamageStock - sqlDa.Item("unitnos")
                        End If

                        ' Builds the "main.pieces" form as a string, with a leading minus when
                        ' below nought, which is converted to Decimal for the Qty parameter.
                        UpdateDamageItem(sqlDa.Item("itemid"), IIf(decStockQty < 0 Or decDamageStock < 0, "-", "") & Math.Abs(decStockQty) & "." & Math.Abs(Int(decDamageStock)))
                    Else

                        ' Single-unit items store the plain quantity.
                        UpdateDamageItem(sqlDa.Item("itemid"), decStockQty)

                    End If

                    ' Resets both counters so the next item starts from nought. decDamageStock
                    ' stays 0 for single-unit items.
                    decStockQty = 0
                    decDamageStock = 0


                Loop
            End If

        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Stores Qty as curdamagestock for the item within the current company, inside a transaction.
    ''' It returns Nothing after both success and failure.
    ''' </summary>
    Public Function UpdateDamageItem(ByVal ItemID As Integer, ByVal Qty As Decimal)
        On Error GoTo terror

        Dim tran As SqlTransaction
        Dim strConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim conn As New SqlConnection(strConnString)
        conn.Open()

        cmd = New SqlCommand
        cmd.Connection = conn
        tran = conn.BeginTransaction
        cmd.Transaction = tran

        cmd.CommandText = "UPDATE itemmaster SET curdamagestock=" & Qty & " WHERE itemid=" & ItemID _
        & " and compid=" & Val(MyCompanyID)

        cmd.ExecuteNonQuery()

        tran.Commit()
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()

        ' Leaves before the handler, as Exit Sub does in ClearCurStock.
        Return Nothing
terror:
        If tran IsNot Nothing Then tran.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Function

    ''' <summary>
    ''' Adds FirstVal in unit FUName to SecondVal in unit SUName for one item and returns the total.
    ''' Multiple-unit items get the total in "main.pieces" form and single-unit items get a plain
    ''' sum. The result is 0 when the item is not found or the unit names match none of the cases.
    ''' </summary>
    Public Function ItemAdd(ByVal FirstVal As Decimal, ByVal FUName As String, ByVal SecondVal As Decimal, ByVal SUName As String, ByVal ItemID As Integer) As Decimal
        Dim strConnString As String

        Dim decTotQty As Decimal = 0
        Dim decTotPcs As Decimal = 0

        strConnString = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(strConnString)
            conn.Open()

            Dim sql As String
            sql = "SELECT * FROM itemmaster WHERE itemid=" & ItemID & " and CompID =" & MyCompanyID
            Dim sqlDa As SqlDataReader
            Dim cmd = New SqlCommand(sql, conn)
            sqlDa = cmd.ExecuteReader

            If sqlDa.HasRows Then
                sqlDa.Read()

                If sqlDa.Item("unittype") = "Multiple" Then

                    ' Both values are in the same unit. If that unit is mainunit, both are
                    ' "main.pieces" values. Any other shared unit is treated as plain piece
                    ' counts.
                    If FUName = SUName Then
                        If FUName = sqlDa.Item("mainunit") Then

                            Dim decMainFUVal As Decimal = 0
                            Dim decMainSUVal As Decimal = 0
                            Dim decMainPcsVal As Decimal = 0

                            ' Values below 1 skip Mod, because Int of a value below 1 is 0 and Mod
                            ' 0 would divide by zero.
                            If FirstVal >= 1 Then
                                ' Mod by the integer part leaves the fraction, so 3.7 Mod 3 gives
                                ' 0.7.
                                decMainFUVal = FirstVal Mod Int(FirstVal)
                            Else
                                decMainFUVal = FirstVal
                            End If

                            If SecondVal >= 1 Then
                                decMainSUVal = SecondVal Mod Int(SecondVal)
                            Else
                                decMainSUVal = SecondVal
                            End If

                            decMainPcsVal = DecExtract(decMainFUVal, sqlDa.Item("decimal")) + DecExtract(decMainSUVal, sqlDa.Item("decimal"))

                            ' Carries one main unit when the pieces reach unitnos. With unitnos
                            ' 12, 3.7 + 2.8 gives 7 + 8 = 15 pieces, so the total is 6.3. If each
                            ' input holds fewer than unitnos pieces, one carry is enough.
                            If decMainPcsVal >= sqlDa.Item("unitnos") Then
                                decTotQty = Int(FirstVal) + Int(SecondVal) + 1
                                decTotPcs = decMainPcsVal - sqlDa.Item("unitnos")
                                ' The main count and the pieces are joined as text, and the text
                                ' is converted back to Decimal.
                                decTotQty = decTotQty & "." & decTotPcs
                            Else
                                decTotQty = Int(FirstVal) + Int(SecondVal)
                                decTotQty = decTotQty & "." & decMainPcsVal
                            End If


                        Else

                            Dim decHigherUnitVal As Decimal = 0
                            Dim decFirstLowerUnitVal As Decimal = 0
                            Dim decSecondLowerUnitVal As Decimal = 0


                            ' Both values are pieces: with unitnos 12, 10 + 9 = 19 gives 1 main
                            ' unit and 7 pieces, so 1.7.
                            decFirstLowerUnitVal = Int((FirstVal + SecondVal) / sqlDa.Item("unitnos"))
                            decSecondLowerUnitVal = (FirstVal + SecondVal) - (decFirstLowerUnitVal * sqlDa.Item("unitnos"))

                            decTotQty = decFirstLowerUnitVal & "." & decSecondLowerUnitVal
                        End If

                    ElseIf FUName = sqlDa.Item("mainunit") And SUName = sqlDa.Item("innerunit") Then
                        Dim decValBP As Decimal = 0
                        Dim decValAP As Decimal = 0
                        Dim decLowerMainUnit As Decimal = 0

                        ' The first value is "main.pieces" and the second is in inner pieces. Its
                        ' piece digits are taken out with the same Right/InStr step that
                        ' DecExtract uses.
                        If FirstVal >= 1 Then
                            decValBP = FirstVal Mod Int(FirstVal)
                        Else
                            decValBP = FirstVal
                        End If
                        decValAP = decValBP

                        decValAP = Right(decValAP, decValAP.ToString.Length - InStr(decValAP, "."))

                        ' With unitnos 12, 2.5 plus 10 pieces gives 15 pieces, so the total is 3
                        ' main units and 3 pieces, 3.3.
                        If decValAP + SecondVal >= sqlDa.Item("unitnos") Then

                            decTotQty = Int(FirstVal) + Int((decValAP + SecondVal) / sqlDa.Item("unitnos"))
                            decTotPcs = (decValAP + SecondVal) - (Int((decValAP + SecondVal) / sqlDa.Item("unitnos")) * sqlDa.Item("unitnos"))
                            decTotQty = decTotQty & "." & decTotPcs

                        Else
                            decTotQty = Int(FirstVal)
                            decTotPcs = decValAP + SecondVal
                            decTotQty = decTotQty & "." & decTotPcs

                        End If

                    ElseIf FUName = sqlDa.Item("innerunit") And SUName = sqlDa.Item("mainunit") Then

                        Dim decValBP As Decimal = 0
                        Dim decValAP As Decimal = 0
                        Dim decLowerMainUnit As Decimal = 0

                        If SecondVal >= 1 Then
                            decValBP = SecondVal Mod Int(SecondVal)
                        Else
                            decValBP = SecondVal
                        End If
                        decValAP = decValBP

                        decValAP = Right(decValAP, decValAP.ToString.Length - InStr(decValAP, "."))

                        If decValAP + FirstVal >= sqlDa.Item("unitnos") Then

                            decTotQty = Int(SecondVal) + Int((decValAP + FirstVal) / sqlDa.Item("unitnos"))
                            decTotPcs = (decValAP + FirstVal) - (Int((decValAP + FirstVal) / sqlDa.Item("unitnos")) * sqlDa.Item("unitnos"))
                            decTotQty = decTotQty & "." & decTotPcs

                        Else
                            decTotQty = Int(SecondVal)
                            decTotPcs = decValAP + FirstVal
                            decTotQty = decTotQty & "." & decTotPcs
                        End If

                    End If



                ElseIf sqlDa.Item("unittype") = "Single" Then
                    ' Single-unit items ignore the unit names and add the values as they are.
                    decTotQty = FirstVal + SecondVal
                End If
            End If


        End Using
        Return decTotQty

    End Function

End Module
