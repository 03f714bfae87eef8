' Works out an item's stock for the year in CurAcYear from SQL tables: the opening stock in
' itemmastyear, plus inward and minus outward rows in ItemTrans, each matched by item name and
' code. Items whose unittype is "Multiple" keep quantities as main.inner decimals, where the
' digits after the point count inner units out of unitnos per main unit. GetSingleItemStock and
' the AsOnDate functions read the rows and fold each one into a running total through
' SingleItemAdd or SingleItemLess, and these helpers carry or borrow between the two units. Every
' function opens its own connection from StockConStr, so no state is shared between calls.
Imports System.Data.SqlClient

Module SingleStock
    ''' <summary>
    ''' Returns the year's closing stock as text: opening stock, then inward rows added, then
    ''' outward rows subtracted, in that order, since each step folds into the same running Output.
    ''' ShowQtyOnly picks a bare formatted number over the " name : qty unit " label.
    ''' </summary>
    Function GetSingleItemStock(ByVal ItName As String, ByVal ItCode As String, ByVal ShowQtyOnly As Boolean) As String
        Dim StockStr As String = ""
        Dim Output As Decimal = Decimal.Zero
        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            Dim RdItem As SqlDataReader
            Dim CmdItem As SqlCommand
            ' The item master row supplies unittype, mainunit, the decimal place count and the
            ' unit label. It stays open on RdItem while the later readers run.
            CmdItem = New SqlCommand("SELECT * FROM itemmaster where itemname=@ItName and itemcode=@ItCode", cn)
            CmdItem.Parameters.AddWithValue("@ItName", ItName)
            CmdItem.Parameters.AddWithValue("@ItCode", ItCode)
            RdItem = CmdItem.ExecuteReader(CommandBehavior.CloseConnection)
            With RdItem
                If .HasRows = True Then
                    .Read()
                    Dim RdOp As SqlDataReader
                    Dim CmdOp As SqlCommand
                    ' More than one opening row for the year is summed into Output.
                    CmdOp = New SqlCommand("SELECT * FROM itemmastyear where year=@Year and itemname=@ItName and itemcode=@ItCode", cn)
                    CmdOp.Parameters.AddWithValue("@Year", CurAcYear)
                    CmdOp.Parameters.AddWithValue("@ItName", ItName)
                    CmdOp.Parameters.AddWithValue("@ItCode", ItCode)
                    RdOp = CmdOp.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdOp
                        If RdOp.HasRows = True Then
                            While .Read()
                                ' Both unit arguments are the item's main unit, so SingleItemAdd
                                ' takes its same-unit branch and the result is a plain sum.
                                If RdItem("unittype") = "Multiple" Then
                                    Output = SingleItemAdd(RdOp("opstock"), RdItem("mainunit"), Output, RdItem("mainunit"), ItName, ItCode)
                                Else
                                    Output += RdOp("opstock")
                                End If
                            End While
                        End If
                    End With

                    Dim RdInw As SqlDataReader
                    Dim CmdInw As SqlCommand
                    ' Inward rows have isinput 'True'. Each row adds its qty plus its free
                    ' quantity.
                    CmdInw = New SqlCommand("SELECT * FROM ItemTrans where isinput='True' and itemname=@ItName and itemcode=@ItCode and year=@Year", cn)
                    CmdInw.Parameters.AddWithValue("@ItName", ItName)
                    CmdInw.Parameters.AddWithValue("@ItCode", ItCode)
                    CmdInw.Parameters.AddWithValue("@Year", CurAcYear)
                    RdInw = CmdInw.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdInw
                        If RdInw.HasRows = True Then
                            While .Read()
                                If RdItem("unittype") = "Multiple" Then
                                    ' The transaction's amount and unit come first, and the
                                    ' running total second. The second unit is read from the
                                    ' transaction row's own mainunit column, not from the item
                                    ' master.
                                    Output = SingleItemAdd(RdInw("qty") + RdInw("free"), RdInw("qtyunit"), Output, RdInw("mainunit"), ItName, ItCode)
                                Else
                                    Output += RdInw("qty") + RdInw("free")
                                End If
                            End While
                        End If
                    End With

                    Dim RdOut As SqlDataReader
                    Dim CmdOut As SqlCommand
                    ' Outward rows have isinput 'False' and use the same qty plus free amount as
                    ' inward rows.
                    CmdOut = New SqlCommand("SELECT * FROM ItemTrans where isinput='False' and itemname=@ItName and itemcode=@ItCode and year=@Year", cn)
                    CmdOut.Parameters.AddWithValue("@ItName", ItName)
                    CmdOut.Parameters.AddWithValue("@ItCode", ItCode)
                    CmdOut.Parameters.AddWithValue("@Year", CurAcYear)
                    RdOut = CmdOut.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdOut
                        If RdOut.HasRows = True Then
                            While .Read()
                                If RdItem("unittype") = "Multiple" Then
                                    ' Here the running total is the first argument, so
                                    ' SingleItemLess subtracts the transaction from it.
                                    Output = SingleItemLess(Output, RdOut("mainunit"), RdOut("qty") + RdOut("free"), RdOut("qtyunit"), ItName, ItCode)
                                Else
                                    Output -= RdOut("qty") + RdOut("free")
                                End If
                            End While
                        End If
                    End With
                    If ShowQtyOnly = True Then
                        ' FormatNumber rounds to the item's own "decimal" column, so a Multiple
                        ' item's main.inner value keeps its inner digits.
                        StockStr = FormatNumber(Output, RdItem("decimal"))
                    Else
                        StockStr = " " & ItName & " : " & FormatNumber(Output, RdItem("decimal")) & " " & RdItem("unit") & " "
                    End If
                Else
                    ' No matching item master row gives a zero result with no unit label.
                    If ShowQtyOnly = True Then
                        StockStr = CStr(0)
                    Else
                        StockStr = " " & ItName & " : 0"
                    End If
                End If
            End With
        End Using
        Return StockStr
    End Function

    ''' <summary>
    ''' Adds two quantities of one item, each in a named unit. For Multiple items a main-unit value
    ''' is read as main.inner, and the result is written back in the same form. Unit names that
    ''' match neither the item's main nor inner unit, an unknown unittype or a missing item all
    ''' leave the result at zero.
    ''' </summary>
    Function SingleItemAdd(ByVal FirstVal As Decimal, ByVal FUName As String, ByVal SecondVal As Decimal, ByVal SUName As String, ByVal ItName As String, ByVal ItCode As String) As Decimal
        Dim Output As Decimal = Decimal.Zero
        Dim qty As Decimal
        Dim dec As Decimal
        Dim innerQty As Decimal
        Dim balance As Decimal
        Dim i As Byte = 0
        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            ' The item master is read again on every call, so each row folded by a caller costs
            ' one more query.
            Dim Fsql As String = "SELECT * FROM itemmaster WHERE itemname=@ItName and itemcode=@ItCode"
            Dim Cmd As SqlCommand = New SqlCommand(Fsql, cn)
            Cmd.Parameters.AddWithValue("@ItName", ItName)
            Cmd.Parameters.AddWithValue("@ItCode", ItCode)
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.HasRows = True Then
                Rd.Read()
                If Rd("unittype") = "Multiple" Then
                    ' When both values are in the same unit, the two amounts add directly and no
                    ' carry is applied.
                    If FUName = SUName Then
                        If FUName = Rd("mainunit") Then
                            Output = FirstVal + SecondVal
                        ElseIf FUName = Rd("innerunit") Then
                            Output = FirstVal + SecondVal
                        End If
                    Else
                        ' First value in main.inner form and second as an inner count. The whole
                        ' part is held in qty, and the fraction becomes an inner count in dec.
                        If FUName = Rd("mainunit") And SUName = Rd("innerunit") Then
                            qty = Int(FirstVal)
                            dec = Val(FirstVal) - Int(FirstVal)
                            ' The fraction is rounded to the item's decimal places before its
                            ' digits are shifted.
                            dec = Math.Round(dec, Rd("decimal"))
                            ' The fraction is multiplied by ten until it is whole, at most five
                            ' times, so .5 gives an inner count of 5.
                            For i = 1 To 5
                                dec = dec * 10
                                If Val(dec) - Int(dec) = 0 Then
                                    Exit For
                                End If
                            Next
                            innerQty = SecondVal
                            ' Example with unitnos 12: 3.5 plus 8 inner gives 5 + 8 = 13 ≥ 12, so
                            ' qty becomes 4 and balance 1, giving 4.1. With 3.2 plus 4, the sum 6
                            ' stays below 12 and gives 3.6.
                            If dec + innerQty >= Rd("unitnos") Then
                                qty = qty + 1
                                balance = dec + innerQty - Rd("unitnos")
                                ' The concatenated text is turned back into a Decimal when it is
                                ' assigned to Output.
                                Output = CStr(qty) & "." & Int(balance)
                            Else
                                Output = CStr(qty) & "." & Int(dec + innerQty)
                            End If
                        ElseIf FUName = Rd("innerunit") And SUName = Rd("mainunit") Then
                            ' The same split with the roles swapped: the first value is an inner
                            ' count, and the second is main.inner.
                            dec = FirstVal
                            qty = Int(SecondVal)
                            innerQty = Val(SecondVal) - Int(SecondVal)
                            innerQty = Math.Round(innerQty, Rd("decimal"))
                            For i = 1 To 5
                                innerQty = innerQty * 10
                                If Val(innerQty) - Int(innerQty) = 0 Then
                                    Exit For
                                End If
                            Next
                            ' Example with unitnos 12: 4 inner plus 2.3 gives qty 2 and inner 3.
                            ' The sum 7 is below 12, so the result is 2.7.
                            If dec + innerQty >= Rd("unitnos") Then
                                qty = qty + 1
                                balance = dec + innerQty - Rd("unitnos")
                                Output = CStr(qty) & "." & Int(balance)
                            Else
                                Output = CStr(qty) & "." & Int(dec + innerQty)
                            End If
                        End If
                    End If
                ElseIf Rd("unittype") = "Single" Then
                    ' Single-unit items add as plain numbers whatever units were passed.
                    Output = FirstVal + SecondVal
                End If
            End If
        End Using
        SingleItemAdd = Output
    End Function

    ''' <summary>
    ''' Subtracts SecondVal from FirstVal for one item, using the same main.inner encoding and unit
    ''' rules as SingleItemAdd. It borrows one main unit when there are too few inner units, and
    ''' gives zero for unmatched units or a missing item.
    ''' </summary>
    Function SingleItemLess(ByVal FirstVal As Decimal, ByVal FUName As String, ByVal SecondVal As Decimal, ByVal SUName As String, ByVal ItName As String, ByVal ItCode As String) As Decimal
        Dim Output As Decimal = Decimal.Zero
        Dim dec As Decimal
        Dim qty As Decimal
        Dim innerQty As Decimal
        Dim i As Byte = 0
        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            Dim Fsql As String = "SELECT * FROM itemmaster WHERE itemname=@ItName and itemcode=@ItCode"
            Dim Cmd As SqlCommand = New SqlCommand(Fsql, cn)
            Cmd.Parameters.AddWithValue("@ItName", ItName)
            Cmd.Parameters.AddWithValue("@ItCode", ItCode)
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.HasRows = True Then
                Rd.Read()
                If Rd("unittype") = "Multiple" Then
                    ' The same unit on both sides gives a plain difference.
                    If FUName = SUName Then
                        If FUName = Rd("mainunit") Then
                            Output = FirstVal - SecondVal
                        ElseIf FUName = Rd("innerunit") Then
                            Output = FirstVal - SecondVal
                        End If
                    Else
                        ' FirstVal is main.inner and SecondVal is an inner count to remove. The
                        ' fraction is turned into an inner count exactly as in SingleItemAdd.
                        If FUName = Rd("mainunit") And SUName = Rd("innerunit") Then
                            qty = Int(FirstVal)

                            dec = Val(FirstVal) - Int(FirstVal)
                            dec = Math.Round(dec, Rd("decimal"))
                            For i = 1 To 5
                                dec = dec * 10
                                If Val(dec) - Int(dec) = 0 Then
                                    Exit For
                                End If
                            Next
                            innerQty = SecondVal

                            ' Enough inner units: example 4.5 minus 2 gives 4.3.
                            If dec >= innerQty Then
                                Output = Int(qty) & "." & Int(dec - innerQty)
                            ElseIf dec < innerQty Then
                                ' Borrow one main unit. Example with unitnos 12: 4.2 minus 5 inner
                                ' makes qty 3 and dec 14, so 14 − 5 = 9 and the result is 3.9.
                                qty = qty - 1
                                dec = dec + Rd("unitnos")
                                Output = Int(qty) & "." & Int(dec - innerQty)
                            End If
                        ElseIf FUName = Rd("innerunit") And SUName = Rd("mainunit") Then
                            ' FirstVal is an inner count, and SecondVal is main.inner to be taken
                            ' away.
                            dec = FirstVal
                            qty = Int(SecondVal)
                            innerQty = Val(SecondVal) - Int(SecondVal)
                            innerQty = Math.Round(innerQty, Rd("decimal"))
                            For i = 1 To 5
                                innerQty = innerQty * 10
                                If Val(innerQty) - Int(innerQty) = 0 Then
                                    Exit For
                                End If
                            Next
                            ' The cases below depend on whether any whole main units exist.
                            If qty > 0 Then
                                ' Both amounts are counted in inner units, and the difference is
                                ' written back as main.inner, with a leading minus when negative.
                                Dim total As Decimal = dec - (innerQty + (qty * Rd("unitnos")))
                                ' Example with unitnos 12: 5 inner minus 1.2 gives total 5 − (2 +
                                ' 12) = −9. That is written as "-", then 9 \ 12 = 0, then "." and
                                ' 9 Mod 12 = 9, giving −0.9.
                                Output = IIf(total < 0, "-", "") & Int(Math.Abs(total) / Rd("unitnos")) & "." & Int(Math.Abs(total) Mod Rd("unitnos"))
                            Else
                                ' With no whole main units, only the inner counts are subtracted.
                                ' Example: 9 inner minus 0.4 gives 0.5.
                                Output = "0." & Int(dec - innerQty)
                            End If
                        End If

                    End If
                ElseIf Rd("unittype") = "Single" Then
                    ' Single-unit items subtract as plain numbers.
                    Output = FirstVal - SecondVal
                End If
            End If
        End Using
        SingleItemLess = Output
    End Function
    ''' <summary>
    ''' Returns the summed itemmastyear opening stock for CurAcYear. The query filters only by year,
    ''' name and code. When no item master row matches, control reaches End Function and the Decimal
    ''' default of zero is returned.
    ''' </summary>
    Function GetSingleItemOpStockAsOnDate(ByVal ItCode As String, ByVal ItName As String, ByVal CurDate As Date) As Decimal
        Dim OpQty As Decimal = Decimal.Zero
        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            Dim RdItem As SqlDataReader
            Dim CmdItem As SqlCommand
            CmdItem = New SqlCommand("SELECT * FROM itemmaster where itemname=@ItName and itemcode=@ItCode", cn)
            CmdItem.Parameters.AddWithValue("@ItName", ItName)
            CmdItem.Parameters.AddWithValue("@ItCode", ItCode)
            RdItem = CmdItem.ExecuteReader(CommandBehavior.CloseConnection)
            With RdItem
                If .HasRows = True Then
                    .Read()
                    Dim RdOp As SqlDataReader
                    Dim CmdOp As SqlCommand
                    CmdOp = New SqlCommand("SELECT * FROM itemmastyear where year=@Year and itemname=@ItName and itemcode=@ItCode", cn)
                    CmdOp.Parameters.AddWithValue("@Year", CurAcYear)
                    CmdOp.Parameters.AddWithValue("@ItName", ItName)
                    CmdOp.Parameters.AddWithValue("@ItCode", ItCode)
                    RdOp = CmdOp.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdOp
                        If RdOp.HasRows = True Then
                            While .Read()
                                ' Passing the main unit twice keeps SingleItemAdd on its same-unit
                                ' sum.
                                If RdItem("unittype") = "Multiple" Then
                                    OpQty = SingleItemAdd(RdOp("opstock"), RdItem("mainunit"), OpQty, RdItem("mainunit"), ItName, ItCode)
                                Else
                                    OpQty += RdOp("opstock")
                                End If
                            End While
                        End If
                    End With
                    Return OpQty
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Totals inward quantity plus free quantity for CurAcYear rows dated from FrDate through
    ''' ToDate, both ends included. It returns zero when the item is not in the master.
    ''' </summary>
    Function GetSingleItemInwardStockAsOnDate(ByVal ItCode As String, ByVal ItName As String, ByVal FrDate As Date, ByVal ToDate As Date) As Decimal
        Dim Qty As Decimal = Decimal.Zero
        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            Dim RdItem As SqlDataReader
            Dim CmdItem As SqlCommand
            CmdItem = New SqlCommand("SELECT * FROM itemmaster where itemname=@ItName and itemcode=@ItCode", cn)
            CmdItem.Parameters.AddWithValue("@ItName", ItName)
            CmdItem.Parameters.AddWithValue("@ItCode", ItCode)
            RdItem = CmdItem.ExecuteReader(CommandBehavior.CloseConnection)
            With RdItem
                If .HasRows = True Then
                    .Read()
                    Dim RdInw As SqlDataReader
                    Dim CmdInw As SqlCommand
                    CmdInw = New SqlCommand("SELECT * FROM ItemTrans where transdate >=@FrDate and transdate<=@ToDate and isinput='True' and itemname=@ItName and itemcode=@ItCode and year=@Year", cn)
                    ' The dates are passed as month/day/year text rather than as Date values.
                    CmdInw.Parameters.AddWithValue("@FrDate", Format(FrDate, "MM/dd/yyyy"))
                    CmdInw.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                    CmdInw.Parameters.AddWithValue("@ItName", ItName)
                    CmdInw.Parameters.AddWithValue("@ItCode", ItCode)
                    CmdInw.Parameters.AddWithValue("@Year", CurAcYear)
                    RdInw = CmdInw.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdInw
                        If RdInw.HasRows = True Then
                            While .Read()
                                If RdItem("unittype") = "Multiple" Then
                                    ' Unlike GetSingleItemStock, the second unit here is the item
                                    ' master's main unit, and the running total is passed as the
                                    ' second value.
                                    Qty = SingleItemAdd(RdInw("qty") + RdInw("free"), RdInw("qtyunit"), Qty, RdItem("mainunit"), ItName, ItCode)
                                Else
                                    Qty += RdInw("qty") + RdInw("free")
                                End If
                            End While
                        End If
                    End With
                    Return Qty
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Totals outward quantity plus free quantity over the inclusive date range. SingleItemAdd is
    ''' used because this sums the outflows themselves rather than subtracting them from a balance.
    ''' </summary>
    Function GetSingleItemOutwardStockAsOnDate(ByVal ItCode As String, ByVal ItName As String, ByVal FrDate As Date, ByVal ToDate As Date) As Decimal
        Dim Qty As Decimal = Decimal.Zero

        Using cn As New SqlConnection(StockConStr)
            cn.Open()
            Dim RdItem As SqlDataReader
            Dim CmdItem As SqlCommand
            CmdItem = New SqlCommand("SELECT * FROM itemmaster where itemname=@ItName and itemcode=@ItCode", cn)
            CmdItem.Parameters.AddWithValue("@ItName", ItName)
            CmdItem.Parameters.AddWithValue("@ItCode", ItCode)
            RdItem = CmdItem.ExecuteReader(CommandBehavior.CloseConnection)
            With RdItem
                If .HasRows = True Then
                    .Read()
                    Dim RdOut As SqlDataReader
                    Dim CmdOut As SqlCommand
                    CmdOut = New SqlCommand("SELECT * FROM ItemTrans where transdate >=@FrDate and transdate<=@ToDate and isinput='False' and itemname=@ItName and itemcode=@ItCode and year=@Year", cn)
                    CmdOut.Parameters.AddWithValue("@FrDate", Format(FrDate, "MM/dd/yyyy"))
                    CmdOut.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                    CmdOut.Parameters.AddWithValue("@ItName", ItName)
                    CmdOut.Parameters.AddWithValue("@ItCode", ItCode)
                    CmdOut.Parameters.AddWithValue("@Year", CurAcYear)
                    RdOut = CmdOut.ExecuteReader(CommandBehavior.CloseConnection)
                    With RdOut
                        If RdOut.HasRows = True Then
                            While .Read()
                                If RdItem("unittype") = "Multiple" Then
                                    ' Each outward row is folded into the total with the same
                                    ' carry rules as inward rows.
                                    Qty = SingleItemAdd(RdOut("qty") + RdOut("free"), RdOut("qtyunit"), Qty, RdItem("mainunit"), ItName, ItCode)
                                Else
                                    Qty += RdOut("qty") + RdOut("free")
                                End If
                            End While
                        End If
                    End With
                    ' The total is positive. Callers subtract it from opening and inward figures
                    ' themselves.
                    Return Qty
                End If
            End With
        End Using
    End Function
End Module
