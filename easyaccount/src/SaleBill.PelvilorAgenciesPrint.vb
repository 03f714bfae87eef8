' Builds a plain-text sales bill for a dot-matrix printer and shows it in TextBox2. It reads one
' SalesBillMain row, then the company's compmast row, the customer's partymast row, the bill's
' item lines joined to itemmaster, and its salesbillsub rows. It appends everything to the shared
' PStr string with printer escape codes: the heading prints at normal width, and the item table
' and footer print condensed to 136 columns. Blank lines are inserted between the items and the
' footer, based on the rows already printed and two helper counts.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the bill's SalesBillID, which is joined unquoted into every query. PStr is only
    ''' appended to, never reset, so whatever it holds on entry stays at the front of the output.
    ''' </summary>
    Private Sub GeneratePelvilorAgenciesSaleeBill(ByVal ExSalesBillID As Integer)
        ' Both text boxes are cleared first; only TextBox2 is filled again, at the very end.
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' The same three-character escape sequence is sent six times, before any printable text.
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        Dim LineCount As Integer = 0
        Dim ConString, SqlStr As String
        Dim rscom As SqlDataReader
        Dim rsitem As SqlDataReader
        Dim rsother As SqlDataReader
        Dim cmditem As SqlCommand
        Dim cmdother As SqlCommand
        ' The connection string comes from the MyConnectionString app setting. Every reader below
        ' runs on this one connection, which the Using block disposes.
        ConString = ConfigurationManager.AppSettings("MyConnectionString")
        Using mcon As New SqlConnection(ConString)
            mcon.Open()
            Dim Sqlstring As String = ""
            Sqlstring = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            Dim salescmd As New SqlCommand(Sqlstring, mcon)
            ' This reader stays open to the end of the block, because the footer still reads its
            ' roff and billamount fields. The company, customer, item and sub-bill readers are all
            ' opened while it is open.
            Dim salesreader As SqlDataReader = salescmd.ExecuteReader(CommandBehavior.CloseConnection)
            If salesreader.HasRows = True Then
                With salesreader
                    .Read()
                    ' ESC E turns bold on for the company name. Bold stays on through the heading
                    ' until the ESC F on the customer TIN line.
                    PStr = PStr & Chr(27) & Chr(69) & FT(2, MyCompanyName, 80) & vbNewLine
                    ' Looks up the address, TIN, CST and phones of the company in MyCompanyID. If
                    ' no row is found, these four lines are skipped and the heading is four lines
                    ' shorter.
                    Dim comcmd As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=" & MyCompanyID, mcon)
                    rscom = comcmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With rscom
                        If rscom.HasRows = True Then
                            rscom.Read()
                            ' Place and pincode are joined and upper-cased into the second address
                            ' line, for example "CITY - 600001".
                            Dim CompanyHead As String = UCase(rscom("place") & " - " & rscom("pincode"))
                            PStr = PStr & FT(2, UCase(rscom("street")), 80) & vbNewLine
                            PStr = PStr & FT(2, CompanyHead, 80) & vbNewLine
                            PStr = PStr & FT(1, "TIN : " & rscom("tin"), 40) & FT(3, "PHONE : " & rscom("phone"), 40) & vbNewLine
                            PStr = PStr & FT(1, "CST : " & rscom("cst"), 40) & FT(3, "MOBILE : " & rscom("mobile"), 40) & vbNewLine
                        End If
                    End With
                    ' Eighty "=" characters match the 80-column normal-pitch width of the heading
                    ' lines.
                    PStr = PStr & "================================================================================" & vbNewLine
                    '******************************************************************************************************************
                    '---------Heading
                    '******************************************************************************************************************
                    PStr = PStr & "TO : " & FT(1, UCase(salesreader("customername")), 50) & "Bill No   : " & FormatNumber(salesreader("salesbillrefno"), 0, , , ) & vbNewLine
                    ' The customer's street and place come from the bill row itself, not from
                    ' partymast. The date is printed in day/month/year form.
                    PStr = PStr & "     " & FT(1, UCase(salesreader("street") & ", " & salesreader("place")), 50) & "Bill Date : " & Format(salesreader("salesdate"), "dd/MM/yyyy") & vbNewLine
                    ' The customer's TIN is looked up by the bill's Customerid within the current
                    ' company.
                    Dim customercmd As New SqlCommand("SELECT mobile, tin FROM partymast WHERE partyid=" & salesreader("Customerid") & " and compid=" & MyCompanyID, mcon)
                    Dim rscustomer As SqlDataReader = customercmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If rscustomer.HasRows = True Then
                        rscustomer.Read()
                        ' ESC F ends the bold begun on the company name; when the customer has no
                        ' partymast row this line still prints, with the TIN left blank.
                        PStr = PStr & "     " & FT(1, "TIN : " & rscustomer("tin"), 50) & "Bill Type : " & UCase(salesreader("creditcash")) & Chr(27) & Chr(70) & vbNewLine
                    Else
                        PStr = PStr & "     " & FT(1, "TIN : ", 50) & "Bill Type : " & UCase(salesreader("creditcash")) & Chr(27) & Chr(70) & vbNewLine
                    End If
                    '******************************************************************************************************************
                    '---------Items 
                    '******************************************************************************************************************
                    PStr = PStr & Chr(15) & "----------------------------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    ' Column widths in each item row are 4+1, 28, 9, 10, 7, 1+5, 8, 13, 9, 11, 8,
                    ' 10 and 12, which add up to the 136-character rule lines. The totals row
                    ' reuses these widths.
                    PStr = PStr & "SNo.  Item Name                        MRP      Rate    Qty          Free    Gross Amt     Sch%    Sch.Amt    Tax%   Tax Amt      Amount" & vbNewLine
                    PStr = PStr & "----------------------------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    ' Twelve is the number of lines printed so far when the company row exists.
                    ' The padding loop counts on from this value.
                    LineCount = 12
                    Dim SNo As Integer
                    Dim TotalFreeQty As Integer = 0
                    Dim TotalItems As Integer = 0
                    ' These running totals collect, per bill, the gross amount (in TotDis), the
                    ' scheme discount, the tax and the net amount.
                    Dim Vat As Decimal = 0
                    Dim TotDis As Decimal = 0
                    Dim TotSchDis As Decimal = 0
                    Dim Amount As Decimal = 0
                    ' Item rows come back in slno order. The detail row supplies the price,
                    ' quantity, units and percentages, and itemmaster supplies the MRP.
                    cmditem = New SqlCommand("SELECT salesbillDetail.InnerUnit, salesbillDetail.MainUnit, salesbillDetail.PriceUnit, salesbillDetail.Dis, salesbillDetail.SDis, salesbillDetail.free,  salesbillDetail.InnerUnit, itemmaster.mrp, salesbillDetail.unitnos, salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, itemmaster.salesrate, itemmaster.salesper, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", mcon)
                    rsitem = cmditem.ExecuteReader(CommandBehavior.CloseConnection)
                    With rsitem
                        If rsitem.HasRows = True Then
                            SNo = 1
                            While rsitem.Read()
                                Dim GrossAmount As Decimal = 0
                                Dim Dis As Decimal = 0
                                Dim SDis As Decimal = 0
                                Dim VatAmount As Decimal = 0
                                Dim NetAmount As Decimal = 0
                                ' For "Multiple" unit items, the unit of the quantity and the unit
                                ' of the price can differ. unitnos is the number of inner units in
                                ' one main unit.
                                If rsitem("unittype") = "Multiple" Then
                                    Dim PriceRate As Decimal = 0
                                    ' The Rate column always shows a price per inner unit. For
                                    ' example, price 60 per main unit with unitnos 12 prints 5.00.
                                    If rsitem("priceunit") = rsitem("mainunit") Then
                                        PriceRate = rsitem("price") / rsitem("unitnos")
                                    Else
                                        PriceRate = rsitem("price")
                                    End If
                                    ' Same unit for quantity and price. For example, qty 10 at 50
                                    ' gives gross 500. A 2% dis gives 10, and sdis 5% of 490 gives
                                    ' 24.50. Vat 5% of 465.50 gives 23.275, so net is 488.775,
                                    ' printed as 488.78.
                                    If rsitem("qtyunit") = rsitem("priceunit") Then
                                        GrossAmount = rsitem("qty") * rsitem("price")
                                        Dis = (GrossAmount / 100) * rsitem("dis")
                                        SDis = (((rsitem("qty") * rsitem("price")) - Dis) / 100) * rsitem("sdis")
                                        VatAmount = ((GrossAmount - Dis - SDis) / 100) * rsitem("vatper")
                                        NetAmount = GrossAmount - Dis - SDis + VatAmount
                                        PStr = PStr & FT(1, SNo, 4) & " " & FT(1, rsitem("itemname"), 28) & FT(3, FormatNumber(CDec(rsitem("mrp") / rsitem("unitnos")), 2, , , ), 9) & FT(3, FormatNumber(PriceRate, 2, , , ), 10) & FT(3, FormatNumber(rsitem("qty"), 0, , , ), 7) & " " & FT(1, rsitem("qtyunit"), 5) & FT(3, FormatNumber(rsitem("free"), 0, , , ), 8) & FT(3, FormatNumber(GrossAmount, 2, , , ), 13) & FT(3, FormatNumber(rsitem("sdis"), 2, , , ), 9) & FT(3, FormatNumber(SDis, 2, , , ), 11) & FT(3, FormatNumber(rsitem("vatper"), 2, , , ), 8) & FT(3, FormatNumber(VatAmount, 2, , , ), 10) & FT(3, FormatNumber(NetAmount, 2, , , ), 12) & vbNewLine
                                    ElseIf rsitem("qtyunit") = rsitem("mainunit") And rsitem("priceunit") = rsitem("innerunit") Then
                                        ' Quantity is in main units and price in inner units. For
                                        ' example, 2 boxes at 5 each with unitnos 12 gives 2 × 60
                                        ' = 120.
                                        GrossAmount = rsitem("qty") * (rsitem("price") * rsitem("unitnos"))
                                        Dis = (GrossAmount / 100) * rsitem("dis")
                                        SDis = ((GrossAmount - Dis) / 100) * rsitem("sdis")
                                        VatAmount = ((GrossAmount - Dis - SDis) / 100) * rsitem("vatper")
                                        NetAmount = GrossAmount - Dis - SDis + VatAmount
                                        PStr = PStr & FT(1, SNo, 4) & " " & FT(1, rsitem("itemname"), 28) & FT(3, FormatNumber(CDec(rsitem("mrp") / rsitem("unitnos")), 2, , , ), 9) & FT(3, FormatNumber(PriceRate, 2, , , ), 10) & FT(3, FormatNumber(rsitem("qty"), 0, , , ), 7) & " " & FT(1, rsitem("qtyunit"), 5) & FT(3, FormatNumber(rsitem("free"), 0, , , ), 8) & FT(3, FormatNumber(GrossAmount, 2, , , ), 13) & FT(3, FormatNumber(rsitem("sdis"), 2, , , ), 9) & FT(3, FormatNumber(SDis, 2, , , ), 11) & FT(3, FormatNumber(rsitem("vatper"), 2, , , ), 8) & FT(3, FormatNumber(VatAmount, 2, , , ), 10) & FT(3, FormatNumber(NetAmount, 2, , , ), 12) & vbNewLine
                                    ElseIf rsitem("qtyunit") = rsitem("innerunit") And rsitem("priceunit") = rsitem("mainunit") Then
                                        ' Quantity is in inner units and price in main units. For
                                        ' example, 6 pieces at 60 per box with unitnos 12 gives 6
                                        ' × 5 = 30. If none of the three unit cases match, no row
                                        ' prints, but the counters below still advance.
                                        GrossAmount = rsitem("qty") * (rsitem("price") / rsitem("unitnos"))
                                        Dis = (GrossAmount / 100) * rsitem("dis")
                                        SDis = ((GrossAmount - Dis) / 100) * rsitem("sdis")
                                        VatAmount = ((GrossAmount - Dis - SDis) / 100) * rsitem("vatper")
                                        NetAmount = GrossAmount - Dis - SDis + VatAmount
                                        PStr = PStr & FT(1, SNo, 4) & " " & FT(1, rsitem("itemname"), 28) & FT(3, FormatNumber(CDec(rsitem("mrp") / rsitem("unitnos")), 2, , , ), 9) & FT(3, FormatNumber(PriceRate, 2, , , ), 10) & FT(3, FormatNumber(rsitem("qty"), 0, , , ), 7) & " " & FT(1, rsitem("qtyunit"), 5) & FT(3, FormatNumber(rsitem("free"), 0, , , ), 8) & FT(3, FormatNumber(GrossAmount, 2, , , ), 13) & FT(3, FormatNumber(rsitem("sdis"), 2, , , ), 9) & FT(3, FormatNumber(SDis, 2, , , ), 11) & FT(3, FormatNumber(rsitem("vatper"), 2, , , ), 8) & FT(3, FormatNumber(VatAmount, 2, , , ), 10) & FT(3, FormatNumber(NetAmount, 2, , , ), 12) & vbNewLine
                                    End If
                                Else
                                    ' Single-unit items take gross as qty × price. The dis, sdis
                                    ' and vat steps are chained the same way as in the Multiple
                                    ' cases.
                                    GrossAmount = rsitem("qty") * rsitem("price")
                                    Dis = ((rsitem("qty") * rsitem("price")) / 100) * rsitem("dis")
                                    SDis = (((rsitem("qty") * rsitem("price")) - Dis) / 100) * rsitem("sdis")
                                    VatAmount = ((GrossAmount - Dis - SDis) / 100) * rsitem("vatper")
                                    NetAmount = GrossAmount - Dis - SDis + VatAmount
                                    ' Here MRP and Rate print as stored. In the Multiple branch,
                                    ' MRP is divided by unitnos. The dis amount feeds the later
                                    ' steps but has no column of its own.
                                    PStr = PStr & FT(1, SNo, 4) & " " & FT(1, rsitem("itemname"), 28) & FT(3, FormatNumber(CDec(rsitem("mrp")), 2, , , ), 9) & FT(3, FormatNumber(rsitem("price"), 2, , , ), 10) & FT(3, FormatNumber(rsitem("qty"), 0, , , ), 7) & " " & FT(1, rsitem("qtyunit"), 5) & FT(3, FormatNumber(rsitem("free"), 0, , , ), 8) & FT(3, FormatNumber(GrossAmount, 2, , , ), 13) & FT(3, FormatNumber(rsitem("sdis"), 2, , , ), 9) & FT(3, FormatNumber(SDis, 2, , , ), 11) & FT(3, FormatNumber(rsitem("vatper"), 2, , , ), 8) & FT(3, FormatNumber(VatAmount, 2, , , ), 10) & FT(3, FormatNumber(NetAmount, 2, , , ), 12) & vbNewLine
                                End If
                                TotalFreeQty = TotalFreeQty + rsitem("qty")
                                ' TotDis holds the sum of gross amounts, and the totals row prints
                                ' it under Gross Amt.
                                TotDis = TotDis + GrossAmount
                                TotSchDis = TotSchDis + SDis
                                Vat = Vat + VatAmount
                                Amount = Amount + NetAmount
                                ' SNo, LineCount and TotalItems each rise by one per detail row
                                ' read, even when no row text was added for it.
                                SNo = SNo + 1
                                LineCount = LineCount + 1
                                TotalItems = TotalItems + 1
                            End While
                        End If
                    End With
                    '******************************************************************************************************************
                    '---------Printing all Other Detail
                    '******************************************************************************************************************
                    Dim RoudOff As Decimal
                    Dim ty As Integer
                    ' Pads with blank lines from the current line count up to 34 minus
                    ' ((GetSalesSubBillLine() − GetVatLineCount) + 11). For example, with helper
                    ' results 3 and 1 the bound is 21, so LineCount 15 adds seven blank lines. If
                    ' LineCount already exceeds the bound, nothing is added.
                    For ty = LineCount To (34 - ((GetSalesSubBillLine() - GetVatLineCount(ExSalesBillID)) + 11))
                        PStr = PStr & vbNewLine
                    Next
                    ' Sub-bill rows with zero tax print first, above the totals row. Each row is a
                    ' right-aligned ledger name (33 wide) and an amount (103 wide), for 136
                    ' columns in all.
                    cmditem = New SqlCommand("SELECT * FROM salesbillsub WHERE taxper=0 and  salesbillid=" & ExSalesBillID & " ORDER BY slno", mcon)
                    rsitem = cmditem.ExecuteReader(CommandBehavior.CloseConnection)
                    With rsitem
                        If rsitem.HasRows = True Then
                            While rsitem.Read()
                                PStr = PStr & FT(3, rsitem("ledgername"), 33) & FT(3, FormatNumber(rsitem("amount"), 2, , , ), 103) & vbNewLine
                            End While
                        End If
                    End With

                    ' The round-off line appears only when the stored roff is non-zero.
                    If CDec(salesreader("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 33) & FT(3, FormatNumber(salesreader("roff"), 2, , , ), 103) & vbNewLine
                    End If
                    PStr = PStr & "-----------------------------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    ' The totals row is printed in bold and aligned to the item columns. Its last
                    ' column shows the stored billamount, not the summed Amount.
                    PStr = PStr & Chr(27) & Chr(69) & FT(1, " ", 33) & FT(3, " ", 9) & FT(3, " ", 10) & FT(3, " ", 7) & "      " & FT(3, " ", 8) & FT(3, FormatNumber(TotDis, 2, , , ), 13) & FT(3, " ", 9) & FT(3, FormatNumber(TotSchDis, 2, , , ), 11) & FT(3, " ", 8) & FT(3, FormatNumber(Vat, 2, , , ), 10) & FT(3, FormatNumber(salesreader("billamount"), 2, , , ), 12) & Chr(27) & Chr(70) & vbNewLine
                    ' Sub-bill rows with a positive tax rate print after the totals row. Each is a
                    ' left-aligned ledger name, " : ", and the amount.
                    cmditem = New SqlCommand("SELECT * FROM salesbillsub WHERE taxper>0 and  salesbillid=" & ExSalesBillID & " ORDER BY slno", mcon)
                    rsitem = cmditem.ExecuteReader(CommandBehavior.CloseConnection)
                    With rsitem
                        If rsitem.HasRows = True Then
                            While rsitem.Read()
                                PStr = PStr & FT(1, rsitem("ledgername"), 19) & " : " & FT(1, FormatNumber(rsitem("amount"), 2, , , ), 103) & vbNewLine
                            End While
                        End If
                    End With
                    PStr = PStr & "No of Items : " & TotalItems & vbNewLine
                    ' The amount in words is upper-cased once to measure its length, and the same
                    ' expression is rebuilt for each line below.
                    Dim RupeesLen As Integer = Len(UCase(AmtInWord(salesreader("billamount"), True)))
                    ' At most 126 characters fit after "Rupees : ". For example, a 150-character
                    ' phrase puts its first 126 characters here.
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(salesreader("billamount"), True)), 126), 126) & vbNewLine
                    If RupeesLen > 126 Then
                        ' The rest of the phrase (24 characters in that example) goes on one more
                        ' line. Nine spaces line it up under the text after "Rupees : ".
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(salesreader("billamount"), True)), (RupeesLen - 126)), 126) & vbNewLine
                    End If
                    PStr = PStr & "-----------------------------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    ' The company's signature line is right-aligned across the full 136-column
                    ' condensed width.
                    PStr = PStr & FT(3, "For " & MyCompanyName, 136)
                    ' Chr(18) cancels condensed mode. The twelve line feeds that end here and
                    ' below then advance the paper past the bill.
                    PStr = PStr & Chr(18) & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                End With
            End If
        End Using
        ' The finished text is shown in TextBox2. When no bill row is found, it holds only the
        ' escape codes and whatever PStr held on entry.
        TextBox2.Text = PStr
    End Sub

End Class
