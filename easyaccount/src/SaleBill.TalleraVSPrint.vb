' Builds the plain-text print image of one sales bill into the shared PStr buffer and shows it in
' TextBox2. GenerateTalleraVSSaleeBill reads the SalesBillMain row, then the company address from
' compmast, the customer's TIN from partymast, the item lines joined to itemmaster, and finally
' the salesbillsub lines. It appends each as fixed-width text framed by printer control codes.
' GetVatLineCount separately counts a bill's salesbillsub rows that have a positive taxper.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns how many salesbillsub rows of the given bill have taxper above zero. COUNT(*)
    ''' without GROUP BY yields one row even when nothing matches, so a bill with no taxed rows
    ''' returns 0 rather than falling through.
    ''' </summary>
    Private Function GetVatLineCount(ByVal ExSalesBillID As Integer) As Integer
        Dim MyConnectionString As String
        MyConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using oconn As New SqlConnection(MyConnectionString)
            oconn.Open()
            Dim ocomm As New SqlCommand("SELECT count(*)as RCount FROM salesbillsub WHERE taxper>0 and  salesbillid=@SalesBillID", oconn)
            ocomm.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            Dim dr As SqlDataReader

            dr = ocomm.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                dr.Read()
                ' The alias is read back as "rcount"; the reader's column lookup falls back to a
                ' case-insensitive match, so this finds RCount.
                GetVatLineCount = dr.Item("rcount")
            End If
        End Using

    End Function
    ''' <summary>
    ''' Appends to PStr rather than resetting it, so anything already in the buffer stays in front
    ''' of this bill. The five identical escape sequences are sent before any text.
    ''' </summary>
    Private Sub GenerateTalleraVSSaleeBill(ByVal ExSalesBillID As Integer)
        Dim MyConnectionString As String

        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"

        Dim ReportLines As Integer = 0
        MyConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using oconn As New SqlConnection(MyConnectionString)
            oconn.Open()
            Dim ocomm As SqlCommand
            Dim dr, dr1, dr2 As SqlDataReader
            Dim str As String = ""
            str = "SELECT * FROM SalesBillMain WHERE SalesBillID=@SalesBillID"
            ocomm = New SqlCommand(str, oconn)
            ocomm.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)

            ' The main reader stays open while compmast, partymast and item queries run on the
            ' same connection. This only works if the connection string enables multiple active
            ' result sets.
            dr = ocomm.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                With dr
                    Dim str3 As String
                    .Read()
                    ' The ESC "E" here and the ESC "F" at the end of the company block form a pair
                    ' around the company name and address lines.
                    PStr = PStr & Chr(27) & "E" & FT(2, MyCompanyName, 50) & Chr(13) + Chr(10)
                    Dim ocomm1 As SqlCommand = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=@CompID", oconn)
                    ocomm1.Parameters.AddWithValue("@CompID", MyCompanyID)
                    dr1 = ocomm1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        ' When the company row is missing, the address block is skipped and the
                        ' bill goes straight to the dashed rule.
                        If dr1.HasRows = True Then
                            dr1.Read()
                            str3 = UCase(dr1.Item("place") & " - " & dr1.Item("pincode"))
                            PStr = PStr + FT(2, UCase(dr1.Item("street")), 50) + vbCrLf
                            PStr = PStr + FT(2, str3, 50) + vbCrLf
                            ' Chr(15) opens a stretch that stays in effect until the Chr(18) on
                            ' the dashed rule after the totals lines; the TIN/CST lines use two
                            ' 40-wide columns, 80 in all.
                            PStr = PStr & Chr(15) & FT(1, "TIN : " & dr1.Item("tin"), 40) + FT(3, "PHONE : " & dr1.Item("phone"), 40) & vbCrLf
                            PStr = PStr + FT(1, "CST : " & dr1.Item("cst"), 40) + FT(3, "MOBILE : " & dr1.Item("mobile"), 40) + Chr(27) + "F" + vbCrLf
                            PStr = PStr + vbCrLf
                        End If
                    End With
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' "TO : " (5 characters) plus the 51-wide name plus "Bill No   : " (12) puts
                    ' the bill number at column 69.
                    PStr = PStr & "TO : " & FT(1, UCase(.Item("customername")), 51) + "Bill No   : " + FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & FT(1, UCase(.Item("place")), 51) + "Bill Date : " + Format(.Item("salesdate"), "dd/MM/yyyy") + vbCrLf
                    ' The customer lookup is scoped by both party and company, so the same party
                    ' id under another company is not matched.
                    Dim ocomm2 As New SqlCommand("SELECT mobile, tin FROM partymast WHERE partyid=@PartyID and compid=@CompID", oconn)
                    ocomm2.Parameters.AddWithValue("@PartyID", dr.Item("Customerid"))
                    ocomm2.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim dr3 As SqlDataReader = ocomm2.ExecuteReader(CommandBehavior.CloseConnection)
                    If dr3.HasRows = True Then
                        dr3.Read()
                        ' The TIN line, and with it the bill type, appears only when the party row
                        ' is found; only then is it counted in ReportLines.
                        PStr = PStr + ("     " & FT(1, "TIN : " & dr3.Item("tin"), 51) & "Bill Type : " & UCase(.Item("creditcash")) & vbCrLf)
                        ReportLines = ReportLines + 1
                    End If

                    PStr = PStr & vbCrLf
                    ReportLines = ReportLines + 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ReportLines = ReportLines + 3
                    Dim TotalQty As Decimal = 0
                    Dim TotItems As Integer = 0
                    ' Item lines come in slno order. The INNER JOIN drops any detail line whose
                    ' itemid has no itemmaster row, so such a line neither prints nor adds to
                    ' TotalQty or TotItems.
                    Dim ocomm3 As New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=@SalesBillID ORDER BY salesbilldetail.slno", oconn)
                    ocomm3.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                    dr2 = ocomm3.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr2
                        If dr2.HasRows = True Then
                            Dim LineCount As Integer = 1

                            Do While dr2.Read()
                                ' Only "Multiple" unit types show quantity with the row's own
                                ' decplace decimals. Other types pass 0 decimals, so a quantity of
                                ' 12.5 prints without its fraction while TotalQty still adds the
                                ' full 12.5.
                                If dr2.Item("unittype") = "Multiple" Then
                                    ' The column widths 4, 2, 42, 7, 1, 4, 9 and 11 sum to 80, the
                                    ' length of the dashed rule and of the column header.
                                    PStr = PStr + FT(1, LineCount, 4) + "  " + FT(1, dr2.Item("localname"), 42) + FT(3, FormatNumber(dr2.Item("qty"), dr2.Item("decplace"), TriState.UseDefault), 7) + " " + FT(1, dr2.Item("qtyunit"), 4) + FT(3, FormatNumber(dr2.Item("price"), 2), 9) + FT(3, FormatNumber(dr2.Item("amount"), 2), 11) + vbCrLf
                                Else
                                    PStr = PStr + FT(1, LineCount, 4) + "  " + FT(1, dr2.Item("localname"), 42) + FT(3, FormatNumber(dr2.Item("qty"), 0), 7) + " " + FT(1, dr2.Item("qtyunit"), 4) + FT(3, FormatNumber(dr2.Item("price"), 2), 9) + FT(3, FormatNumber(dr2.Item("amount"), 2), 11) + vbCrLf
                                End If
                                TotalQty = TotalQty + dr2.Item("qty")
                                LineCount = LineCount + 1
                                ReportLines = ReportLines + 1
                                ' TotItems and LineCount rise together, so at the end TotItems
                                ' equals LineCount minus one.
                                TotItems = TotItems + 1
                            Loop
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' Every salesbillsub row for the bill is listed here, including those with
                    ' taxper zero that GetVatLineCount leaves out. Each line uses widths 43, 25
                    ' and 11.
                    ocomm3 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=@SalesBillID ORDER BY slno", oconn)
                    ocomm3.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                    dr2 = ocomm3.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr2
                        If dr2.HasRows = True Then
                            Do While dr2.Read()
                                PStr = PStr + FT(3, dr2.Item("ledgername"), 43) + FT(1, " ", 25) + FT(3, FormatNumber(dr2.Item("amount"), 2), 11) + vbCrLf
                            Loop
                        End If
                    End With


                    ' CDec converts the stored round-off before testing, so a zero round-off adds
                    ' no line at all.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr + FT(3, "ROUND OFF", 43) + FT(3, " ", 25) + FT(3, FormatNumber(.Item("roff"), 2), 11) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    ' TotalQty is the raw sum of every item quantity, regardless of unit, printed
                    ' next to the bill amount.
                    PStr = PStr + FT(3, " TOTAL AMOUNT", 25) + FT(3, TotalQty, 7) + FT(3, FormatNumber(.Item("billamount"), 2), 15) & vbCrLf

                    PStr = PStr & Chr(15) & "No of Items : " & TotItems & vbCrLf
                    Dim AmtWord As Integer
                    AmtWord = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    ' The amount in words is split at 70 characters. For a 95-character text, the
                    ' first 70 print after "Rupees : " and Right takes the last 25 for a second
                    ' line indented by nine spaces to line up with them.
                    PStr = PStr + "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & vbCrLf

                    If AmtWord > 70 Then
                        PStr = PStr + "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), AmtWord - 70), 70) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf

                    PStr = PStr + FT(3, "For " & MyCompanyName, 80) & vbCrLf
                    PStr = PStr & "E&OE. Subject to Tiruchengodu Jurisdiction." & vbCrLf
                    PStr = PStr & "GOODS ONCE SOLD CAN NOT BE TAKEN BACK" & vbCrLf
                    ' The transit and shade disclaimer is printed only when remarks holds exactly
                    ' "1".
                    If .Item("remarks") = "1" Then
                        PStr = PStr & "We are not responsible for transit damage. ""Shade and size"" variation is" & vbCrLf
                        PStr = PStr & "inherent in ceramic industry." & vbCrLf
                    End If
                    ' Chr(18) here closes the Chr(15) opened for the item-count line.
                    PStr = PStr & Chr(18) + Chr(13) & Chr(10)

                    ' Thirteen blank lines follow the footer before the buffer is handed to the
                    ' text box.
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                End With
            End If

        End Using
        ' Runs even when no SalesBillMain row exists, in which case TextBox2 shows the buffer with
        ' only the leading escape sequences added.
        TextBox2.Text = PStr

    End Sub

End Class
