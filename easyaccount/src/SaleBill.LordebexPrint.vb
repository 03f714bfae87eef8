' Builds the plain-text Lordebex sales bill into the shared PStr field and shows it in TextBox2,
' so the Dos Print branch of the print menu can write PStr to a temp file and send it to the
' printer. A single connection serves a series of queries: the bill header from SalesBillMain, the
' company address from compmast, the customer mobile from partymast, the item lines from
' salesbillDetail joined to itemmaster, and the extra ledger lines from salesbillsub. The header
' reader stays on its row to the end, because its values are read again for round off, total and
' amount in words.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub GenerateLordebexSalesBill(ByVal ExSalesBillID As Integer)
        ' Clearing PStr first stops an earlier bill's text from leading this one; if no
        ' SalesBillMain row matches, PStr and TextBox2 both end up empty.
        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""
        Dim SqlStr, ConStr As String
        Dim MySqlCmd As SqlCommand
        Dim MySqlDr, MySqlDr1, MySqlDr2 As SqlDataReader
        Dim RowCnt As Integer = 0
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConStr)
            con.Open()
            SqlStr = ""
            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MySqlCmd = New SqlCommand(SqlStr, con)
            MySqlDr = MySqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If MySqlDr.HasRows = True Then
                With MySqlDr
                    Dim CompanyCityPincode As String
                    .Read()
                    ' The Chr(27) & "E" sequence opened here is closed by the Chr(27) & "F"
                    ' written on the bill's last line.
                    PStr = PStr & Chr(27) & "E" & FT(2, MyCompanyName, 50) & vbNewLine
                    Dim cmdCom As New SqlCommand("SELECT street, area, place, pincode, phone, mobile FROM compmast WHERE compid=" & MyCompanyID, con)
                    Dim drCom As SqlDataReader = cmdCom.ExecuteReader(CommandBehavior.CloseConnection)
                    With drCom
                        ' Without a compmast row, the address, phone and mobile lines are left out
                        ' and only the company name heads the bill.
                        If drCom.HasRows Then
                            drCom.Read()
                            CompanyCityPincode = UCase(drCom!place & " - " & drCom!pincode)
                            PStr = PStr & FT(2, UCase(drCom!street & " " & drCom!area), 50) & vbNewLine
                            PStr = PStr & FT(2, CompanyCityPincode, 50) & vbNewLine
                            PStr = PStr & FT(2, "PHONE :" & drCom!phone, 50) & vbNewLine
                            PStr = PStr & FT(2, "MOBILE :" & drCom!mobile, 50) & vbNewLine
                            PStr = PStr & vbNewLine
                        End If
                    End With
                    PStr = PStr & FT(2, UCase(.Item("creditcash")), 50) & vbNewLine
                    PStr = PStr & ""
                    PStr = PStr & Chr(15) & CurBalance.Replicate("-", 80) & vbNewLine
                    ' The name and place take the left 54 columns after a five-character lead, and
                    ' the bill number and date follow on the right of the same two lines.
                    PStr = PStr & "TO : " & FT(1, UCase(.Item("customername")), 54) & "Bill No    " & FormatNumber(.Item("salesbillrefno"), 0) & vbNewLine
                    PStr = PStr & "     " & FT(1, UCase(.Item("place")), 54) & "Bill Date  " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbNewLine
                    MySqlCmd = New SqlCommand("SELECT mobile FROM partymast WHERE partyid=" & MySqlDr.Item("Customerid") & " and compid=" & MyCompanyID, con)
                    MySqlDr2 = MySqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    ' The mobile line appears only when partymast has a row for this customer in
                    ' the current company.
                    If MySqlDr2.HasRows = True Then
                        MySqlDr2.Read()
                        PStr = PStr & "     " & FT(1, "MOBILE :" & MySqlDr2.Item("mobile"), 50) & vbNewLine
                        RowCnt = RowCnt + 1
                    End If
                    PStr = PStr & vbNewLine
                    RowCnt = RowCnt + 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbNewLine
                    PStr = PStr & "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & vbNewLine
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbNewLine
                    RowCnt = RowCnt + 3
                    Dim TtlQty As Decimal = 0
                    Dim i As Integer = 0
                    SqlStr = ""
                    SqlStr = "SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno"
                    MySqlCmd = New SqlCommand(SqlStr, con)
                    MySqlDr1 = MySqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With MySqlDr1
                        If MySqlDr1.HasRows = True Then
                            Dim SNo As Integer = 1
                            Do While MySqlDr1.Read
                                ' Only the "Multiple" unit type shows qty with the row's decplace
                                ' decimals, so 2.5 with decplace 3 prints as 2.500; every other
                                ' unit type prints qty with no decimals.
                                If MySqlDr1.Item("unittype") = "Multiple" Then
                                    ' The width arguments 4, two spaces, 42, 7, one space, 4, 9
                                    ' and 11 add up to 80, which matches the dash rules and the
                                    ' heading line.
                                    PStr = PStr & FT(3, SNo, 4) & "  " & FT(1, MySqlDr1.Item("itemname") & " " & MySqlDr1.Item("description"), 42) & FT(3, FormatNumber(MySqlDr1.Item("qty"), MySqlDr1.Item("decplace")), 7) & " " & FT(1, MySqlDr1.Item("qtyunit"), 4) & FT(3, FormatNumber(MySqlDr1.Item("price"), 2), 9) & FT(3, FormatNumber(MySqlDr1.Item("amount"), 2), 11) & vbNewLine
                                Else
                                    PStr = PStr & FT(3, SNo, 4) & "  " & FT(1, MySqlDr1.Item("itemname") & " " & MySqlDr1.Item("description"), 42) & FT(3, FormatNumber(MySqlDr1.Item("qty"), 0), 7) & " " & FT(1, MySqlDr1.Item("qtyunit"), 4) & FT(3, FormatNumber(MySqlDr1.Item("price"), 2), 9) & FT(3, FormatNumber(MySqlDr1.Item("amount"), 2), 11) & vbNewLine
                                End If
                                ' TtlQty adds the raw qty of every row whatever its unit, and i
                                ' counts the rows for the "No of Items" line.
                                TtlQty = TtlQty + MySqlDr1.Item("qty")
                                SNo = SNo + 1
                                RowCnt = RowCnt + 1
                                i = i + 1
                            Loop
                        End If
                    End With
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    SqlStr = ""
                    SqlStr = "SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno"
                    MySqlCmd = New SqlCommand(SqlStr, con)
                    MySqlDr1 = MySqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With MySqlDr1
                        If MySqlDr1.HasRows = True Then
                            Do While MySqlDr1.Read
                                ' Each ledger line uses widths 43, 26 and 11, which also add up to
                                ' 80, so its amount lines up under the Amount column of the item
                                ' rows.
                                PStr = PStr & FT(3, MySqlDr1.Item("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(MySqlDr1.Item("amount"), 2), 11) & vbNewLine
                            Loop
                        End If
                    End With
                    ' The round-off line is written only when roff is nonzero.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2), 11) & vbNewLine
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbNewLine
                    ' The total line shows the summed quantity and the bill amount from the header
                    ' row, not a sum of the printed amounts.
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, TtlQty, 7) & FT(3, FormatNumber(.Item("billamount"), 2), 15) & vbNewLine
                    PStr = PStr & Chr(15) & "No of Items : " & i & vbNewLine
                    ' The words are split at 70 characters. An 85-character text prints 70
                    ' characters on the Rupees line and the remaining 15 on an indented second
                    ' line. No second line is added when the text is 70 characters or shorter.
                    Dim AmtInWordsLen As Integer = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & vbNewLine
                    If AmtInWordsLen > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), (AmtInWordsLen - 70)), 70) & vbNewLine
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbNewLine
                    PStr = PStr & Chr(18) & Chr(27) & "F" & vbNewLine
                End With
            End If
        End Using
        ' PStr is also left set for the caller, which writes it to the print file.
        TextBox2.Text = PStr
    End Sub
End Class
