' Builds a text sales bill for one bill ID out of printer control codes and fixed-column text,
' appends it to PStr and shows the result in TextBox2. One connection serves several readers that
' run in sequence: the bill header from SalesBillMain, the company address from compmast, the
' customer TIN from partymast, item rows from salesbillDetail joined to itemmaster, and extra
' ledger rows from salesbillsub. The printed blocks follow the order of these queries, so moving a
' query moves its block on the page. If no SalesBillMain row matches the ID, only the leading
' control codes are added.
Imports System.Data.SqlClient
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PStr is appended to and never cleared here, so anything it holds on entry is printed ahead
    ''' of the bill; the caller must reset it before each bill.
    ''' </summary>
    Private Sub GenerateMitedorSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' Six identical ESC j control sequences are sent before any text, so the paper position is
        ' set before the company name prints.
        PStr = PStr & Chr(27) & "j" & Chr(56)
        PStr = PStr & Chr(27) & "j" & Chr(56)
        PStr = PStr & Chr(27) & "j" & Chr(56)
        PStr = PStr & Chr(27) & "j" & Chr(56)
        PStr = PStr & Chr(27) & "j" & Chr(56)
        PStr = PStr & Chr(27) & "j" & Chr(56)

        Dim LineCount As Integer = 0

        Dim connetionString As String
        connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()
            Dim sqlReader As SqlDataReader
            Dim SqlCmd As SqlCommand
            Dim Sql As String = ""
            Sql = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            SqlCmd = New SqlCommand(Sql, cnn)
            sqlReader = SqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' Only the first matching header row is read, and every later block except the company
            ' and party lookups takes its fields from this row through the With.
            If sqlReader.HasRows Then
                With sqlReader
                    .Read()

                    ' ESC E here and ESC F at the end of the MOBILE line enclose the company name
                    ' and address block, which in ESC/P switches emphasised printing on and then
                    ' off.
                    PStr = PStr + Chr(27) + "E" + GeneralSetting.FT(2, GeneralSetting.MyCompanyName, 50) + vbCrLf

                    Dim SRdr As SqlDataReader
                    Dim SCmd As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, cnn)
                    SRdr = SCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With SRdr
                        ' The address block is printed only if the company row exists, but the
                        ' heading rule and customer lines below are printed either way.
                        If SRdr.HasRows Then
                            SRdr.Read()
                            ' Place and pincode are joined into one uppercased line. For example,
                            ' place "salem" and pincode 636001 give "SALEM - 636001".
                            Dim ComplPlace As String = UCase(SRdr("place") & " - " & SRdr("pincode"))

                            PStr = PStr & GeneralSetting.FT(2, UCase(SRdr("street")), 50) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(2, ComplPlace, 50) & vbCrLf
                            ' Chr(15) switches to condensed print here and Chr(18) switches it
                            ' back after the closing rule, so the item table is printed in
                            ' condensed mode.
                            PStr = PStr & Chr(15) + GeneralSetting.FT(1, "TIN : " & SRdr("tin"), 40) & GeneralSetting.FT(3, "PHONE : " & SRdr("phone"), 40) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(1, "CST : " & SRdr("cst"), 40) & GeneralSetting.FT(3, "MOBILE : " & SRdr("mobile"), 38) + Chr(27) + "F" & vbCrLf
                            PStr = PStr & vbCrLf
                        End If
                    End With

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf

                    ' The bill number is formatted with zero decimals and the date as dd/MM/yyyy.
                    ' Both labels stay in the same position because the name and place use the
                    ' same FT width of 54.
                    PStr = PStr & "TO : " & GeneralSetting.FT(1, UCase(.Item("customername")), 54) & "Bill No   : " & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & GeneralSetting.FT(1, UCase(.Item("place")), 54) & "Bill Date : " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf

                    Dim sqlReader2 As SqlDataReader
                    Dim SqlCmd2 As SqlCommand
                    ' The party is matched on both partyid and compid, so a customer saved under
                    ' another company gives no row.
                    SqlCmd2 = New SqlCommand("SELECT mobile, tin FROM partymast WHERE partyid=@partyid and compid=@compid", cnn)
                    SqlCmd2.Parameters.AddWithValue("@partyid", sqlReader.Item("Customerid"))
                    SqlCmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    sqlReader2 = SqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    ' Bill Type appears only on this TIN line, so if the party row is missing,
                    ' both the TIN and the cash or credit type are left off the bill.
                    If sqlReader2.HasRows Then
                        sqlReader2.Read()
                        PStr += "     " + GeneralSetting.FT(1, "TIN : " & sqlReader2.Item("tin"), 54) & "Bill Type : " & UCase(.Item("creditcash")) & vbCrLf
                        LineCount = LineCount + 1

                    End If

                    PStr = PStr & vbCrLf
                    LineCount = LineCount + 4

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    LineCount = LineCount + 3

                    Dim TotalQty As Decimal = 0
                    Dim ItemCount As Integer = 0
                    ' Items come back in slno order, and the inner join drops any detail row whose
                    ' itemid has no itemmaster match, so such rows are neither printed nor
                    ' counted.
                    Dim SqlCmd3 As SqlCommand = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & CStr(ExSalesBillID) & " ORDER BY salesbilldetail.slno", cnn)
                    Dim sqlReader3 As SqlDataReader = SqlCmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With sqlReader3
                        If sqlReader3.HasRows Then
                            Dim SL As Integer = 1
                            While sqlReader3.Read
                                ' Only rows whose unittype is "Multiple" show qty with decplace
                                ' decimals. Any other unittype shows qty with zero decimals, so
                                ' for example 12 prints as "12".
                                If sqlReader3.Item("unittype") = "Multiple" Then
                                    PStr = PStr + GeneralSetting.FT(1, SL, 4) + "  " + GeneralSetting.FT(1, sqlReader3("itemname"), 42) + _
                                    GeneralSetting.FT(3, FormatNumber(sqlReader3("qty"), sqlReader3("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) + " " + _
                                    GeneralSetting.FT(1, sqlReader3("qtyunit"), 4) + GeneralSetting.FT(3, FormatNumber(sqlReader3("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) + _
                                    GeneralSetting.FT(3, FormatNumber(sqlReader3("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) + vbCrLf
                                Else
                                    PStr = PStr + GeneralSetting.FT(1, SL, 4) + "  " + GeneralSetting.FT(1, sqlReader3("itemname"), 42) + _
                                    GeneralSetting.FT(3, FormatNumber(sqlReader3("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) + " " + _
                                    GeneralSetting.FT(1, sqlReader3("qtyunit"), 4) + GeneralSetting.FT(3, FormatNumber(sqlReader3("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) + _
                                    GeneralSetting.FT(3, FormatNumber(sqlReader3("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) + vbCrLf
                                End If
                                ' TotalQty adds the raw qty of every printed row, whatever its
                                ' unit, and this total is the quantity printed beside TOTAL
                                ' AMOUNT.
                                TotalQty = TotalQty + sqlReader3.Item("qty")
                                SL = SL + 1
                                LineCount = LineCount + 1
                                ItemCount = ItemCount + 1
                            End While
                        End If

                    End With

                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                    ' The same command and reader variables are reused for the additional ledger
                    ' rows. Each row prints its ledger name and amount in the amount column, in
                    ' slno order.
                    SqlCmd3 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & CStr(ExSalesBillID) & " ORDER BY slno", cnn)
                    sqlReader3 = SqlCmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With sqlReader3
                        If sqlReader3.HasRows Then
                            While sqlReader3.Read
                                PStr = PStr + GeneralSetting.FT(3, sqlReader3("ledgername"), 43) + GeneralSetting.FT(1, " ", 26) + GeneralSetting.FT(3, FormatNumber(sqlReader3("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) + vbCrLf
                            End While
                        End If

                    End With

                    ' The round-off line is printed only when roff is nonzero, so a bill with an
                    ' exact total has no ROUND OFF line.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr + GeneralSetting.FT(3, "ROUND OFF", 43) + GeneralSetting.FT(3, " ", 26) + GeneralSetting.FT(3, FormatNumber(.Item("roff"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) + vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    ' The total line shows the summed item quantity and the stored billamount. It
                    ' does not add up the printed amounts, so the figure comes straight from the
                    ' header row.
                    PStr = PStr + GeneralSetting.FT(3, " TOTAL AMOUNT", 25) + GeneralSetting.FT(3, TotalQty, 7) + GeneralSetting.FT(3, FormatNumber(.Item("billamount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 15) + vbCrLf

                    ' ItemCount counts the item rows read, not their quantities. For example,
                    ' three rows of 5 each print "No of Items : 3".
                    PStr = PStr + Chr(15) + "No of Items : " + CStr(ItemCount) + vbCrLf

                    ' The words for the amount are split after 70 characters. For example, a
                    ' 95-character text prints its first 70 characters on the Rupees line and its
                    ' last 25 characters on a second line indented under it.
                    Dim RupeesLength As Integer = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " + GeneralSetting.FT(1, Microsoft.VisualBasic.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) + vbCrLf
                    If RupeesLength > 70 Then
                        PStr = PStr & "         " + GeneralSetting.FT(1, Microsoft.VisualBasic.Right(UCase(AmtInWord(.Item("billamount"), True)), RupeesLength - 70), 70) + vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' The signature line and remarks close the bill. The Chr(18) that follows
                    ' cancels condensed mode, and the ten blank lines after it feed the paper past
                    ' the printed text.
                    PStr = PStr & GeneralSetting.FT(3, "For " & GeneralSetting.MyCompanyName, 80) & vbCrLf
                    PStr = PStr & GeneralSetting.FT(1, "REMARKS : " & .Item("remarks"), 80) + vbCrLf
                    PStr = PStr & Chr(18) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                End With
            End If

        End Using
        ' TextBox2 receives the whole PStr, including the control characters, so the box shows the
        ' exact stream that is sent to the printer.
        TextBox2.Text = PStr
    End Sub

End Class
