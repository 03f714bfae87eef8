' Builds the printable text of one sales bill from SalesBillMain, compmast, partymast,
' salesbillDetail joined to itemmaster, and salesbillsub, then shows it in TextBox2. The one
' method reads the bill header row first and keeps that reader open while it runs the company,
' party, item and ledger queries on the same connection. Every line is appended to the form-level
' string PStr. A running line count in ii, fed by the party block, headings and item rows, decides
' how many blank lines are inserted after the items, so a short item list still pushes the ledger
' and totals block further down.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ExSalesBillID selects the bill; when no SalesBillMain row matches, nothing is appended and
    ''' TextBox2 just receives PStr as it already stood.
    ''' </summary>
    Private Sub GeneratePelvilorAgenciesSaleeBill(ByVal ExSalesBillID As Integer)
        ' Both boxes are cleared, but only TextBox2 is refilled at the end; PStr is only appended
        ' to here, so anything it held before stays in front of this bill.
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' ii counts lines from the first rule under the company header onwards; the company header
        ' lines themselves are never added to it.
        Dim ii As Integer = 0
        Dim SqlStr As String
        SqlStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(SqlStr)
            cn.Open()
            Dim cmd2 As SqlCommand
            Dim dr2 As SqlDataReader
            Dim SqlSt As String = ""
            SqlSt = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            cmd2 = New SqlCommand(SqlSt, cn)
            dr2 = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            Dim sPlace As String
            ' Only the first matching row is read, and every .Item call inside this With block
            ' refers to that header row.
            If dr2.HasRows Then
                With dr2
                    .Read()

                    ' The control sequence written before the company name is paired with the one
                    ' at the end of the MOBILE line below.
                    PStr &= Chr(27) & "E" & FT(2, MyCompanyName, 80) & vbCrLf

                    Dim cmm As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=" & MyCompanyID, cn)
                    Dim dr3 As SqlDataReader = cmm.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr3
                        If dr3.HasRows Then
                            .Read()
                            ' Place and pincode are joined with " - " and uppercased onto one
                            ' line; all four address lines appear only when compmast has a row for
                            ' MyCompanyID.
                            sPlace = UCase(dr3("place") & " - " & dr3("pincode"))
                            PStr &= FT(2, UCase(dr3("street")), 80) & vbCrLf
                            PStr &= FT(2, sPlace, 80) & vbCrLf
                            PStr &= FT(1, "TIN : " & dr3("tin"), 40) & FT(3, "PHONE : " & dr3("phone"), 40) & vbCrLf
                            PStr &= FT(1, "CST : " & dr3("cst"), 40) & FT(3, "MOBILE : " & dr3("mobile"), 40) & Chr(27) & "F" & vbCrLf
                            PStr &= vbCrLf
                        End If
                    End With

                    PStr &= "----------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf
                    PStr &= "TO : " & FT(1, UCase(.Item("customername")), 54) & "Bill No   : " & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr &= "     " & FT(1, UCase(.Item("place")), 54) & "Bill Date : " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf
                    ' The party is matched on both the bill's Customerid and the current company;
                    ' without a match the TIN and Bill Type line is left out and ii is not raised
                    ' for it.
                    Dim PartyCmd As New SqlCommand("SELECT mobile, tin FROM partymast WHERE partyid=" & dr2("Customerid") & " and compid=" & MyCompanyID, cn)
                    Dim PartyDr As SqlDataReader = PartyCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If PartyDr.HasRows Then
                        PartyDr.Read()
                        PStr += "     " & FT(1, "TIN : " & PartyDr("tin"), 54) & "Bill Type : " & UCase(.Item("creditcash")) & vbCrLf
                        ii += 1
                    End If
                    PStr += Chr(15) & vbCrLf
                    ' Four always-written lines: the rule, the TO line, the place line and the
                    ' control-character line.
                    ii += 4

                    PStr &= "----------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf

                    PStr &= "SNo.  ITEM NAME                                                    PACKING         MRP CFC   QTY       FREE     RATE  TAX%       AMOUNT" & vbCrLf
                    PStr &= "----------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf
                    ' The heading rule, the column caption line and the rule under it.
                    ii += 3
                    Dim TotQty As Decimal = 0
                    Dim ItemCount As Integer = 0
                    Dim dr As SqlDataReader
                    ' Rows come back in the stored slno order, with item number and MRP taken from
                    ' itemmaster.
                    Dim tmpCmd As New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.free, salesbillDetail.subunit, salesbillDetail.itemname, itemmaster.itemno, itemmaster.mrp, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", cn)
                    dr = tmpCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr
                        If dr.HasRows Then
                            Dim tmpSLNo As Integer = 1
                            While dr.Read
                                ' Multiple-unit items show qty with the row's decplace decimals,
                                ' others with none; for example qty 2.25 with decplace 2 prints
                                ' 2.25 for a Multiple item but 2 otherwise.
                                If dr.Item("unittype") = "Multiple" Then
                                    PStr &= FT(1, tmpSLNo, 4) & "  " & FT(1, dr("itemname"), 60) _
                                                                            & FT(1, dr("itemno"), 10) & FT(3, dr("mrp"), 9) _
                                            & FT(3, FormatNumber(dr("subunit"), 0), 4) & FT(3, FormatNumber(dr("qty"), dr.Item("decplace")), 7) & " " & FT(1, dr("qtyunit"), 5) _
                                                                            & FT(3, dr("free"), 5) & FT(3, FormatNumber(dr("price"), 2), 9) _
                                            & FT(3, dr("vatper"), 5) & FT(3, FormatNumber(dr("amount"), 2), 12) & vbCrLf
                                Else
                                    PStr &= FT(1, tmpSLNo, 4) & "  " & FT(1, dr("itemname"), 60) _
                                                                            & FT(1, dr("itemno"), 10) & FT(3, dr("mrp"), 9) _
                                            & FT(3, FormatNumber(dr("subunit"), 0), 4) & FT(3, FormatNumber(dr("qty"), 0), 7) & " " & FT(1, dr("qtyunit"), 5) _
                                                                            & FT(3, dr("free"), 5) & FT(3, FormatNumber(dr("price"), 2), 9) _
                                            & FT(3, dr("vatper"), 5) & FT(3, FormatNumber(dr("amount"), 2), 12) & vbCrLf
                                End If
                                ' TotQty is a Decimal, so each fractional quantity is added
                                ' exactly.
                                TotQty += dr.Item("qty")
                                ' The printed serial number restarts at 1 for each bill and does
                                ' not use the slno column; ItemCount feeds the "No of Items" line.
                                tmpSLNo += 1
                                ii += 1
                                ItemCount += 1
                            End While
                        End If
                    End With

                    ' The bound is fixed when the loop starts, and the loop is inclusive; with ii
                    ' = 9 (eight header lines and one item) and GetSalesSubBillLine returning 0,
                    ' two blank lines are added, and once ii is past the bound none are.
                    For i As Integer = ii To 10 - GetSalesSubBillLine()
                        PStr &= vbCrLf
                        ii += 1
                    Next

                    ' Ledger sub-rows come after the padding, one line each with ledgername and
                    ' amount, in slno order.
                    tmpCmd = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cn)
                    dr = tmpCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr
                        If dr.HasRows Then
                            While dr.Read
                                PStr &= FT(3, dr("ledgername"), 66) & FT(1, " ", 55) & FT(3, FormatNumber(dr("amount"), 2), 12) & vbCrLf
                            End While
                        End If
                    End With
                    ' A round-off line is written only when roff is non-zero.
                    If CDec(.Item("roff")) <> 0 Then PStr &= FT(3, "ROUND OFF", 66) & FT(3, " ", 55) & FT(3, FormatNumber(.Item("roff"), 2), 12) & vbCrLf
                    PStr &= "----------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf
                    ' The total row puts the summed item quantities under the QTY column and the
                    ' header's billamount, not a sum of the printed amounts, under AMOUNT.
                    PStr &= FT(3, " TOTAL AMOUNT", 66) & FT(1, " ", 23) & FT(3, TotQty, 7) & FT(1, " ", 25) & FT(3, FormatNumber(.Item("billamount"), 2), 12) & vbCrLf
                    PStr &= "No of Items : " & ItemCount & vbCrLf
                    ' The amount in words is split at 120 characters; a 150-character text prints
                    ' its first 120 after "Rupees : " and the last 30 on an indented second line.
                    Dim tmpLen As Integer = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr &= "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 120), 120) & vbCrLf
                    If tmpLen > 120 Then
                        PStr &= "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), tmpLen - 120), 120) & vbCrLf
                    End If

                    PStr &= "----------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf
                    ' The signature line is followed by a closing control character and thirteen
                    ' line breaks that end the page.
                    PStr &= FT(3, "For " & MyCompanyName, 130)
                    PStr &= Chr(18) & vbCrLf
                    PStr &= vbCrLf + vbCrLf + vbCrLf + vbCrLf _
                         + vbCrLf + vbCrLf + vbCrLf + vbCrLf _
                        + vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf
                End With
            End If
        End Using
        ' This runs after the Using block, so TextBox2 is set even when the bill row was not
        ' found.
        TextBox2.Text = PStr
    End Sub
End Class
