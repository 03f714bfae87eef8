' Builds two fixed-width plain-text print layouts of one stored sales bill and leaves the result
' in TextBox2 through the shared PStr field. Each routine reads the SalesBillMain header row for
' the given ID, then the salesbillDetail item rows and the salesbillsub ledger rows in slno order,
' appending each row as padded columns. Both clear TextBox1, TextBox2 and PStr first, so earlier
' text is discarded, and when no header row matches they end with those fields empty. Blank-line
' padding driven by the CSR row counter keeps the totals at a fixed height however many rows the
' bill has.
Imports System.Data.SqlClient

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the cash-bill layout: a header with customer and place on the left and title, bill
    ''' number and date on the right, then item rows, ledger rows, a discount line, padding and the
    ''' bill amount.
    ''' </summary>
    Private Sub GenerateBRSSalesBill(ByVal ExSalesBillID As Integer)
        Dim CSR As Integer
        Dim CQty As Integer
        Dim CGrossAmount As Decimal
        Dim CDisPer As Decimal
        Dim i As Integer

        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""

        CSR = 0

        Dim ConStr As String
        ConStr = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()

            Dim MyReader As SqlDataReader
            Dim MyCom1 As SqlCommand
            Dim SqlStr As String = ""

            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MyCom1 = New SqlCommand(SqlStr, MyCon)
            MyReader = MyCom1.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no header row nothing is appended, so TextBox2 ends up empty.
            If MyReader.HasRows = True Then
                With MyReader
                    .Read()

                    ' Chr(27) is the escape character, so these are printer control sequences sent
                    ' ahead of the text, followed by four blank lines of top margin.
                    PStr = PStr & Chr(27) & "C06 24"
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                    ' The pad is 40 minus the length of the name's first 40 characters, so a
                    ' 12-character name gets 28 spaces plus 5 more, and "CASH BILL" starts after
                    ' 50 characters; the name itself is not cut, so names over 40 characters push
                    ' the title right.
                    Me.PStr = PStr + _
                        ("     " & Chr(27) & Chr(69) & _
                        .Item("customername") & _
                        CurBalance.Replicate(" ", 40 - Microsoft.VisualBasic.Left(.Item("customername"), 40).ToString.Length) & _
                        CurBalance.Replicate(" ", 5) & _
                        "CASH BILL" & vbCrLf)

                    ' Five leading spaces plus the place padded to 40 put "BILL NO :" at offset
                    ' 45, the same offset the 45 spaces give "DATE :" on the next line.
                    Me.PStr = Me.PStr + ("     " & _
                        .Item("place") & _
                        CurBalance.Replicate(" ", 40 - .Item("place").ToString.Length) & _
                        "BILL NO :" & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf)
                    Me.PStr = Me.PStr & CurBalance.Replicate(" ", 45) & _
                        ("DATE :") & _
                        Format(.Item("salesdate"), CompSetModule.CSDateFormat) & vbCrLf

                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                    CSR = 0
                    CQty = 0
                    CGrossAmount = 0
                    CDisPer = 0

                    Dim MyComB As New SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyCon)
                    Dim MyReaderB As SqlDataReader
                    MyReaderB = MyComB.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReaderB
                        If MyReaderB.HasRows = True Then
                            i = 1
                            Do While MyReaderB.Read()
                                ' The line value is computed here as price times qty rather than
                                ' read from a stored amount column.
                                Me.PStr = PStr & "  " & FT(1, CStr(i), 4) & FT(1, MyReaderB.Item("itemname"), 38) & FT(3, FormatNumber(MyReaderB.Item("price"), 2), 7) & FT(3, FormatNumber(MyReaderB.Item("qty"), 0), 5) & FT(3, FormatNumber(CDec(MyReaderB.Item("price") * MyReaderB.Item("qty")), 2), 13) & vbCrLf

                                CQty = CQty + MyReaderB.Item("qty")
                                If MyReaderB.Item("dis") > 0 Then
                                    ' Sums each row's discount amount as qty times price divided
                                    ' by 100 times the dis percentage; qty 3, price 200 and dis 10
                                    ' give 600 / 100 * 10 = 60.
                                    CGrossAmount = CGrossAmount + (((CDec(MyReaderB.Item("qty")) * CDec(MyReaderB.Item("price"))) / 100) * MyReaderB.Item("dis"))
                                    CDisPer = MyReaderB.Item("dis")
                                End If
                                i = i + 1

                                ' CSR counts printed body lines so the padding loop below knows
                                ' how many are still free.
                                CSR = CSR + 1
                            Loop
                        End If
                    End With

                    Me.PStr = Me.PStr & vbCrLf
                    ' Counts the blank separator line just written.
                    CSR = CSR + 1

                    MyComB = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyCon)
                    MyReaderB = MyComB.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReaderB
                        If MyReaderB.HasRows = True Then
                            Do While MyReaderB.Read()
                                Me.PStr = Me.PStr & "      " & FT(1, MyReaderB.Item("ledgername"), 51) & FT(3, FormatNumber(MyReaderB.Item("amount"), 2), 12) & vbCrLf
                                CSR = CSR + 1
                            Loop
                        End If
                    End With

                    ' The discount line is written even when no row had a discount, showing 0.00
                    ' then.
                    Me.PStr = Me.PStr & "                " & FT(1, "LESS DISCOUNT ", 41) & FT(3, FormatNumber(CGrossAmount, 2), 12) & vbCrLf

                    ' Pads the body with blank lines through CSR 7; with CSR at 3 the loop runs
                    ' for 3 to 7 and adds five lines, and with CSR above 7 it adds none.
                    For i = CSR To 7
                        PStr = PStr & vbCrLf
                        CSR = CSR + 1
                    Next

                    PStr = PStr & vbCrLf
                    ' The total comes from the header's billamount, not from the item and ledger
                    ' sums, right-aligned after 57 spaces.
                    PStr = PStr & CurBalance.Replicate(" ", 57) & FT(3, FormatNumber(.Item("billamount"), 2), 12) & vbCrLf

                    ' A second escape sequence, then thirteen line breaks in all feed the rest of
                    ' the form.
                    PStr = PStr & Chr(27) & Chr(70) & vbCrLf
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
                    PStr = PStr & vbCrLf
                End With
            End If
        End Using

        ' Only TextBox2 receives the layout; TextBox1 stays cleared.
        TextBox2.Text = PStr
    End Sub

    ''' <summary>
    ''' Produces a 50-column boxed quotation layout with bordered item rows, ledger rows, a
    ''' round-off row, totals and a remarks line.
    ''' </summary>
    Private Sub GenerateSCASalesBill(ByVal ExSalesBillID As Integer)
        Dim i As Integer
        Dim CSR As Integer

        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""

        Dim ConStr As String
        ConStr = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()

            Dim MyReader As SqlDataReader
            Dim MyCom1 As SqlCommand
            Dim SqlStr As String = ""

            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MyCom1 = New SqlCommand(SqlStr, MyCon)
            MyReader = MyCom1.ExecuteReader(CommandBehavior.CloseConnection)
            If MyReader.HasRows = True Then
                With MyReader
                    .Read()

                    Me.PStr = Me.PStr & vbCrLf

                    ' Both branches print the same title and date; they differ only in the
                    ' digit-grouping argument of FormatNumber, which is False for a normal bill so
                    ' an enquiry number such as 12345 prints without separators, and the regional
                    ' default for a dummy bill.
                    If Me.IsDummyBill = False Then
                        PStr = PStr & Chr(27) & Chr(69) & _
                            FT(2, "QUOTATION/PROFORMA/ESTIMATION", 50) & vbCrLf
                        PStr = PStr & vbCrLf

                        PStr = PStr & FT(1, "ENQUIRY NO :" & FormatNumber(.Item("salesbillrefno"), 0, TriState.UseDefault, TriState.UseDefault, TriState.False), 30) & _
                            FT(3, "DATE :" & Format(.Item("salesdate"), CompSetModule.CSDateFormat), 20) & vbCrLf
                    Else
                        PStr = PStr & Chr(27) & Chr(69) & _
                            FT(2, "QUOTATION/PROFORMA/ESTIMATION", 50) & vbCrLf
                        PStr = PStr & vbCrLf
                        PStr = PStr & FT(1, "ENQUIRY NO :" & FormatNumber(.Item("salesbillrefno"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 30) & _
                            FT(3, "DATE :" & Format(.Item("salesdate"), CompSetModule.CSDateFormat), 20) & vbCrLf
                    End If

                    PStr = PStr & vbCrLf
                    PStr = PStr & "TO M/S. :" & FT(1, .Item("customername"), 29) & vbCrLf
                    PStr = PStr & "         " & FT(1, .Item("place"), 29) & vbCrLf
                    PStr = PStr & vbCrLf

                    PStr = PStr & "--------------------------------------------------" & vbCrLf
                    PStr = PStr & "SL.NO|    DESCRIPTION     | QTY|   RATE|    AMOUNT" & vbCrLf
                    PStr = PStr & "--------------------------------------------------" & vbCrLf
                    CSR = 0
                    Dim CQty As Integer = 0
                    ' The join with itemmaster supplies the manufacturer; detail rows whose itemid
                    ' has no itemmaster row are left out of the layout by the inner join.
                    Dim MyCom2 As New SqlCommand("SELECT salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", MyCon)
                    Dim MyReader1 As SqlDataReader
                    MyReader1 = MyCom2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader1
                        If MyReader1.HasRows = True Then
                            i = 1
                            Do While MyReader1.Read()
                                ' The description cell shows item code and manufacturer, not the
                                ' item name; rate is formatted with no decimals and amount, read
                                ' from the stored column, with two.
                                PStr = PStr & FT(1, CStr(i), 5) & "|" & FT(1, (MyReader1.Item("itemcode") & " " & MyReader1.Item("manufacturer")), 20) & "|" & FT(3, FormatNumber(MyReader1.Item("qty"), 0), 4) & "|" & FT(3, FormatNumber(MyReader1.Item("price"), 0), 7) & "|" & FT(3, FormatNumber(MyReader1.Item("amount"), 2), 9) & vbCrLf
                                ' CQty sums quantities for the TOTAL row further down.
                                CQty = CQty + MyReader1.Item("qty")
                                i = i + 1
                                CSR = CSR + 1
                            Loop
                        End If
                    End With

                    ' Adds empty bordered rows from CSR up to 10 minus GetSalesSubBillLine(); with
                    ' CSR 4 and a result of 2 it adds rows 4 to 8, five in all, and none when CSR
                    ' is past the bound.
                    For i = CSR To (10 - GetSalesSubBillLine())
                        PStr = PStr & FT(1, " ", 5) & "|" & FT(1, " ", 20) & "|" & FT(3, " ", 4) & "|" & FT(3, " ", 7) & "|" & FT(3, " ", 9) & vbCrLf
                        CSR = CSR + 1
                    Next

                    MyCom2 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyCon)
                    MyReader1 = MyCom2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader1
                        If MyReader1.HasRows = True Then
                            Do While MyReader1.Read()
                                ' Each ledger row fills only the description and amount cells,
                                ' leaving quantity and rate blank.
                                PStr = PStr & FT(1, " ", 5) & "|" & FT(3, MyReader1.Item("ledgername"), 20) & "|" & FT(3, " ", 4) & "|" & FT(3, " ", 7) & "|" & FT(3, FormatNumber(MyReader1.Item("amount"), 2), 9) & vbCrLf
                            Loop
                        End If
                    End With

                    ' The round-off amount comes from the header's roff column.
                    PStr = PStr & FT(1, " ", 5) & "|" & FT(3, "ROUND OFF", 20) & "|" & FT(3, " ", 4) & "|" & FT(3, " ", 7) & "|" & FT(3, FormatNumber(.Item("roff"), 2), 9) & vbCrLf

                    PStr = PStr & "--------------------------------------------------" & vbCrLf
                    ' This row uses spaces instead of column separators and puts the summed item
                    ' quantity beside the header's billamount.
                    PStr = PStr & FT(1, " ", 6) & FT(2, " TOTAL", 20) & " " & FT(3, CQty, 4) & " " & FT(3, FormatNumber(.Item("billamount"), 2), 17) & vbCrLf
                    PStr = PStr & "--------------------------------------------------" & vbCrLf

                    PStr = PStr & vbCrLf

                    ' The header's remarks text follows the "THROUGH :" label on one padded line.
                    PStr = PStr & FT(1, "THROUGH : " & .Item("remarks"), 50) & vbCrLf

                    PStr = PStr & vbCrLf
                    ' The tax note is printed only on dummy bills.
                    If Me.IsDummyBill = True Then
                        PStr = PStr & FT(2, "TAXES EXTRA AS APPLICABLE", 50) & vbCrLf
                    End If
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                End With
            End If
        End Using

        ' The finished quotation text replaces TextBox2's content.
        TextBox2.Text = PStr
    End Sub

End Class
