' Builds plain-text printer images of one sales bill for the CashBill form, using the bill's id to
' read its SalesBillMain header, its salesbillDetail item lines and its salesbillsub ledger rows.
' GenerateBRIBERIOSalesBill places each field by counted spaces and fixed runs of blank lines,
' with no rules or captions. GenerateTalleraVSSaleeBillLocal prints a captioned estimate with
' dashed rules, the company's phone numbers, item names joined from itemmaster and the amount in
' words. Both build the text in the form's shared PStr field and copy it into TextBox2 when they
' finish.
Imports System.Data.SqlClient

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    Private Sub GenerateBRIBERIOSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' PStr is cleared here, so the bill text starts from nothing.
        PStr = ""
        Dim ConnectionString As String
        Dim Line As Integer = 0
        ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(ConnectionString)
            cn.Open()
            Dim dr As SqlDataReader
            Dim cmd As SqlCommand
            Dim SqlStr As String
            SqlStr = ""
            ' The id is joined straight into the SQL text, so it must be a real SalesBillID; if no
            ' row matches, nothing is built and TextBox2 ends up empty.
            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            cmd = New SqlCommand(SqlStr, cn)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                Dim dr1 As SqlDataReader
                Dim cmd1 As SqlCommand
                Dim i, j, k As Integer
                With dr
                    .Read()
                    ' These nine blank lines push the first printed field down the page before the
                    ' customer block starts.
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' Chr(27) followed by "E" is the ESC/P code that turns on emphasized print; it
                    ' stays on until the matching ESC F at the end of the bill.
                    PStr = PStr & CurBalance.Replicate(" ", 5) & Chr(27) & "E" & GetPrintName(.Item("customerid")) & vbCrLf
                    ' The street is padded to 68 columns after a 5-space indent, so the bill
                    ' number starts at column 74. For example, a 20-character street gets 48
                    ' padding spaces. Chr(14) and Chr(18) are the ESC/P codes that switch
                    ' double-width print on and then back off around the number.
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("street") & CurBalance.Replicate(" ", 68 - .Item("street").ToString.Length) & Chr(14) & Format(.Item("salesbillrefno"), 0) & Chr(18) & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("area") & vbCrLf
                    ' The sales date uses the same 68-column padding as the street, so it lines up
                    ' under the bill number.
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("place") & CurBalance.Replicate(" ", 68 - .Item("place").ToString.Length) & Format(.Item("salesdate"), CSDateFormat) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' The purchase order number, its date and the agent start at columns 15, 39
                    ' and 73. Each pad is computed from the length of the field before it.
                    PStr = PStr & CurBalance.Replicate(" ", 14) & .Item("manpo") & CurBalance.Replicate(" ", 24 - .Item("manpo").ToString.Length) & .Item("PODate") & CurBalance.Replicate(" ", 34 - .Item("PODate").ToString.Length) & .Item("agent") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 14) & .Item("transportname") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' Line is set to a fixed starting value here. From now on it counts each
                    ' printed row, so the blank-line padding below can find where the sub-ledger
                    ' rows should start.
                    Line = 20
                    i = 0
                    ' Item lines come out in slno order and are numbered from 1 by j, not by slno.
                    cmd1 = New SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cn)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            j = 1
                            While dr1.Read
                                ' Each row holds a serial padded to 4 columns and a description
                                ' padded to 48. Quantity, price and amount each end in their own
                                ' 12-column field. Quantity is formatted with no decimals, and
                                ' price and amount use the CSGenDecNos format.
                                PStr = PStr & CurBalance.Replicate(" ", 1) & Format(j, 0) & CurBalance.Replicate(" ", 4 - j.ToString.Length) & dr1.Item("description") & CurBalance.Replicate(" ", 48 - dr1.Item("description").ToString.Length) & CurBalance.Replicate(" ", 12 - dr1.Item("qty").ToString.Length) & Format(dr1.Item("qty"), 0) & CurBalance.Replicate(" ", 12 - dr1.Item("price").ToString.Length) & Format(dr1.Item("price"), CSGenDecNos) & CurBalance.Replicate(" ", 12 - dr1.Item("amount").ToString.Length) & Format(dr1.Item("amount"), CSGenDecNos) & vbCrLf
                                ' i totals the quantities of all lines; the total is printed on
                                ' the totals row near the end.
                                i = i + dr1.Item("qty")
                                j = j + 1
                                Line = Line + 1
                            End While
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    Line = Line + 1
                    PStr = PStr & vbCrLf
                    Line = Line + 1
                    ' A blank line is added for each value from Line up to 44 minus
                    ' GetSalesSubBillLine(). For example, five items leave Line at 27; if that
                    ' call returns 3, the loop runs from 27 to 41, giving 15 blank lines and
                    ' leaving Line at 42. If Line is already past the limit, nothing is added.
                    For k = Line To 44 - GetSalesSubBillLine()
                        PStr = PStr & vbCrLf
                        Line = Line + 1
                    Next
                    cmd1 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cn)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            While dr1.Read
                                ' Ledger names are indented 7 spaces and padded to 66 columns, and
                                ' each amount is right-aligned in the next 12 columns.
                                PStr = PStr & CurBalance.Replicate(" ", 7) & dr1.Item("ledgername") & CurBalance.Replicate(" ", 66 - dr1.Item("ledgername").ToString.Length) & CurBalance.Replicate(" ", 12 - dr1.Item("amount").ToString.Length) & Format(dr1.Item("amount"), CSGenDecNos) & vbCrLf
                                Line = Line + 1
                            End While
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    Line = Line + 1
                    ' Remarks are read from the header reader (the outer With), not from the
                    ' ledger reader.
                    PStr = PStr & CurBalance.Replicate(" ", 7) & .Item("remarks") & vbCrLf
                    Line = Line + 1
                    PStr = PStr & vbCrLf
                    Line = Line + 1
                    ' After 49 spaces, the quantity total i is right-aligned in 12 columns. Then
                    ' 11 more spaces are added and the bill amount is right-aligned in 12 columns.
                    PStr = PStr & CurBalance.Replicate(" ", 49) & CurBalance.Replicate(" ", 12 - i.ToString.Length) & Format(i, 0) & CurBalance.Replicate(" ", 11) & CurBalance.Replicate(" ", 12 - .Item("billamount").ToString.Length) & Format(.Item("billamount"), CSGenDecNos) & vbCrLf
                    PStr = PStr & vbCrLf
                    ' The bill amount is spelled out in words by AmtInWord and shown in upper
                    ' case.
                    PStr = PStr & CurBalance.Replicate(" ", 6) & UCase(AmtInWord(.Item("billamount"), True)) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 12) & .Item("receiptno") & vbCrLf
                    PStr = PStr & vbCrLf
                    ' Chr(27) followed by "F" turns off the emphasized print that was switched on
                    ' at the customer line.
                    PStr = PStr & CurBalance.Replicate(" ", 42) & .Item("packingdetails") & Chr(27) & "F" & vbCrLf
                End With
            End If
        End Using
        ' TextBox2 receives the finished text. TextBox1 stays cleared.
        TextBox2.Text = PStr
    End Sub

    Private Sub GenerateTalleraVSSaleeBillLocal(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' Unlike the other builder, this one does not clear PStr first. The same ESC j sequence is
        ' added five times before anything else is written.
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        PStr = PStr & Chr(27) & Chr(106) & Chr(56)
        Dim ConnectionString As String
        Dim Line As Integer = 0
        ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(ConnectionString)
            cn.Open()
            Dim dr As SqlDataReader
            Dim cmd As SqlCommand
            Dim SqlStr As String
            SqlStr = ""
            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            cmd = New SqlCommand(SqlStr, cn)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                Dim dr1, dr2 As SqlDataReader
                Dim j As Integer
                Dim cmd1, cmd2 As SqlCommand
                Dim MyStrLen, k As Integer
                Dim i As Decimal
                With dr
                    .Read()
                    ' The estimate caption is the first text line.
                    PStr = PStr & FT(2, "ESTIMATE", 50) & vbCrLf
                    ' The company row is chosen by MyCompanyID. Only phone and mobile are printed.
                    ' If no row exists, these lines are left out, and so is the Chr(15) that opens
                    ' them.
                    cmd2 = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=" & MyCompanyID, cn)
                    dr2 = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    If dr2.HasRows = True Then
                        dr2.Read()
                        ' In ESC/P, Chr(15) switches to condensed print, which makes room for the
                        ' 80-column layout that follows.
                        PStr = PStr & Chr(15) & FT(3, "PHONE :" & dr2.Item("phone"), 80) & vbCrLf
                        PStr = PStr & FT(3, "MOBILE :" & dr2.Item("mobile"), 80) & vbCrLf
                        PStr = PStr & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' The customer name and place are upper-cased. The bill number and the date
                    ' (in dd/MM/yyyy form) are printed on the same lines, after them.
                    PStr = PStr & "TO : " & FT(1, UCase(.Item("customername")), 54) & "No   : " & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & FT(1, UCase(.Item("place")), 54) & "Date : " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf
                    PStr = PStr & vbCrLf
                    Line = Line + 4

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    Line = Line + 3
                    i = 0
                    j = 0
                    ' Joining itemmaster gives each line its localname, and that is what is
                    ' printed as the particulars text.
                    cmd1 = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, " & _
                                          "salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, " & _
                                          "salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN " & _
                                          "itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", cn)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            k = 1
                            While dr1.Read
                                ' For lines whose unittype is "Multiple", the quantity shows as
                                ' many decimals as the line's decplace. For example, quantity 2.5
                                ' with decplace 2 prints as 2.50. All other lines show the
                                ' quantity with no decimals.
                                If dr1.Item("unittype") = "Multiple" Then
                                    PStr = PStr & FT(1, k, 4) & "  " & FT(1, dr1.Item("localname"), 42) & FT(3, FormatNumber(dr1.Item("qty"), dr1.Item("decplace"), , , ), 7) & " " & FT(1, dr1.Item("qtyunit"), 4) & FT(3, FormatNumber(dr1.Item("price"), 2, , , ), 9) & FT(3, FormatNumber(dr1.Item("amount"), 2, , , ), 11) & vbCrLf
                                Else
                                    PStr = PStr & FT(1, k, 4) & "  " & FT(1, dr1.Item("localname"), 42) & FT(3, FormatNumber(dr1.Item("qty"), 0, , , ), 7) & " " & FT(1, dr1.Item("qtyunit"), 4) & FT(3, FormatNumber(dr1.Item("price"), 2, , , ), 9) & FT(3, FormatNumber(dr1.Item("amount"), 2, , , ), 11) & vbCrLf
                                End If
                                ' i is a Decimal here so that fractional quantities of "Multiple"
                                ' lines add up without loss. j counts the item lines for the "No
                                ' of Items" row, while k gives each printed line its serial
                                ' number.
                                i = i + dr1.Item("qty")
                                k = k + 1
                                Line = Line + 1
                                j = j + 1
                            End While
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    cmd1 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cn)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            While dr1.Read
                                PStr = PStr & FT(3, dr1.Item("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(dr1.Item("amount"), 2, , , ), 11) & vbCrLf
                            End While
                        End If
                    End With

                    ' A round-off row is printed only when roff is not zero.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2, , , ), 11) & vbCrLf
                    End If

                    ' The Chr(18) after the rule cancels condensed print for the totals row.
                    ' Chr(15) turns it back on right after the totals.
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, i, 7) & FT(3, FormatNumber(.Item("billamount"), 2, , , ), 15) & vbCrLf
                    PStr = PStr & Chr(15) & "No of Items : " & j & vbCrLf

                    ' The length of the upper-cased amount in words decides whether it needs a
                    ' second line.
                    MyStrLen = Len(UCase(AmtInWord(.Item("billamount"), True)))

                    ' Only the first 70 characters go on the "Rupees" line. For example, a
                    ' 95-character phrase prints 70 characters here and the last 25 on the next
                    ' line.
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & vbCrLf
                    If MyStrLen > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), MyStrLen - 70), 70) & vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "E&OE. Subject to Tiruchengodu Jurisdiction." & vbCrLf
                    PStr = PStr & "GOODS ONCE SOLD CAN NOT BE TAKEN BACK" & vbCrLf
                    ' The transit-damage note is printed only when the bill's remarks field holds
                    ' exactly "1".
                    If .Item("remarks") = "1" Then
                        PStr = PStr & "We are not responsible for transit damage. ""Shade and size"" variation is" & vbCrLf
                        PStr = PStr & "inherent in ceramic industry." & vbCrLf
                    End If
                    ' Chr(18) ends condensed print. The blank lines after it feed the paper past
                    ' the end of the estimate.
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
                    PStr = PStr & vbCrLf

                End With
            End If
        End Using
        ' The finished estimate text, including the control codes, is placed in TextBox2.
        TextBox2.Text = PStr
    End Sub
End Class
