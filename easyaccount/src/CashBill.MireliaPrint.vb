' Builds a fixed-width text printout of one stored sales bill and places it in TextBox2, also
' leaving it in the shared PStr field. The single method reads the bill header row, then the
' company row, the item lines and the sub-ledger lines, each through its own command on the same
' connection, appending to PStr in print order. Printer control characters switch bold and
' condensed modes around sections, and blank lines pad the item block so the totals land at a
' fixed depth on the page.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two layouts share this body. When IsDummyBill is True, only a mobile number and an estimate
    ''' title head the page, and the closing company line is left out. Otherwise a full cash-bill
    ''' letterhead is printed. LineCount tracks the rows used above the totals so that padding can
    ''' be computed later.
    ''' </summary>
    Private Sub GenerateMireLiaSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' PStr is reset here because every later step appends to it.
        PStr = ""
        Dim LineCount As Integer = 0
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con1 As New SqlConnection(ConStr)
            Con1.Open()
            Dim Qry1 As String = ""
            Qry1 = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            Dim Cmd1 As New SqlCommand(Qry1, Con1)
            Dim DR1 As SqlDataReader
            ' The header reader stays open and positioned on its one row while the nested readers
            ' run, because the round off, totals and amount in words read from it at the end.
            DR1 = Cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            If DR1.HasRows = True Then
                With DR1
                    .Read()
                    If IsDummyBill = True Then
                        Dim CmdX As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin FROM compmast WHERE compid=" & MyCompanyID, Con1)
                        Dim DRX As SqlDataReader
                        DRX = CmdX.ExecuteReader(CommandBehavior.CloseConnection)
                        With DRX
                            If DRX.HasRows = True Then
                                DRX.Read()
                                ' Chr(27) followed by E is the ESC/P code for bold. It stays in
                                ' effect until the ESC F sent at the end of the bill.
                                PStr = PStr & Chr(27) & "E" & FT(3, "MOBILE :" & DRX("mobile"), 50) & vbCrLf
                                PStr = PStr & "-" & FT(2, "ESTIMATE FOR CREDIT", 50) & "-" & vbCrLf
                                LineCount = LineCount + 2
                            End If
                        End With
                    Else
                        Dim CmdX As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin FROM compmast WHERE compid=" & MyCompanyID, Con1)
                        Dim DRX As SqlDataReader
                        DRX = CmdX.ExecuteReader(CommandBehavior.CloseConnection)
                        With DRX
                            If DRX.HasRows = True Then
                                DRX.Read()
                                PStr = PStr & Chr(27) & "E" & FT(1, " ", 19) & "-" & FT(2, "CASH BILL", 9) & "-" & FT(1, " ", 4) & FT(3, "MOBILE :" & DRX("mobile"), 18) & vbCrLf
                                PStr = PStr & vbCrLf
                                PStr = PStr & FT(2, UCase(MyCompanyName), 50) & vbCrLf
                                PStr = PStr & FT(2, UCase(DRX("street") & " " & DRX("area")), 50) & vbCrLf
                                Dim tempUCase As String = UCase(DRX("place") & " - " & DRX("pincode"))
                                PStr = PStr & FT(2, tempUCase, 50) & vbCrLf
                                PStr = PStr & FT(2, "TIN NO : " & DRX("tin"), 50) & vbCrLf
                                LineCount = LineCount + 5
                            End If
                        End With
                    End If
                    ' Chr(15) selects condensed print so the 80-character rule and item columns
                    ' fit on a line. Chr(18) later returns to normal width.
                    PStr = PStr & Chr(15) & Replicate("-", 80) & vbCrLf
                    PStr = PStr & "TO : " & FT(1, UCase(.Item("customername")), 54) & "Bill No    " & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & FT(1, UCase(.Item("place")), 54) & "Bill Date  " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf
                    PStr = PStr & vbCrLf
                    LineCount = LineCount + 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    LineCount = LineCount + 3
                    Dim tq As Decimal = 0
                    Dim SalesLine As Integer = 0
                    Dim Cmd2 As New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", Con1)
                    Dim DR2 As SqlDataReader
                    DR2 = Cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    With DR2
                        If DR2.HasRows = True Then
                            Dim SerialCount As Integer = 1
                            Do While DR2.Read()
                                ' Items whose unit type is Multiple show their quantity with the
                                ' per-item decplace count of decimals. All other items are
                                ' formatted with zero decimals.
                                If DR2.Item("unittype") = "Multiple" Then
                                    PStr = PStr & FT(3, SerialCount, 4) & "  " & FT(1, DR2("itemcode") & " " & DR2("itemname") & " " & DR2("description"), 42) & FT(3, FormatNumber(DR2("qty"), DR2("decplace")), 7) & " " & FT(1, DR2("qtyunit"), 4) & FT(3, FormatNumber(DR2("price"), 2), 9) & FT(3, FormatNumber(DR2("amount"), 2), 11) & vbCrLf
                                Else
                                    PStr = PStr & FT(3, SerialCount, 4) & "  " & FT(1, DR2("itemcode") & " " & DR2("itemname") & " " & DR2("description"), 42) & FT(3, FormatNumber(DR2("qty"), 0), 7) & " " & FT(1, DR2("qtyunit"), 4) & FT(3, FormatNumber(DR2("price"), 2), 9) & FT(3, FormatNumber(DR2("amount"), 2), 11) & vbCrLf
                                End If
                                ' tq sums raw quantities across every line regardless of unit, and
                                ' is printed beside the total amount.
                                tq = tq + DR2("qty")
                                SerialCount = SerialCount + 1
                                LineCount = LineCount + 1
                                SalesLine = SalesLine + 1
                            Loop
                        End If
                    End With
                    Dim j As Integer
                    ' Pads with blank lines so the sub-ledger block starts at a fixed row. For
                    ' example, with LineCount 15 and GetSalesSubBillLine returning 2, the bound is
                    ' 34 - 13 = 21, so j runs 15 to 21 and adds seven blank lines. If LineCount
                    ' already exceeds the bound, nothing is added.
                    For j = LineCount To 34 - (GetSalesSubBillLine + 11)
                        PStr = PStr & vbCrLf
                    Next
                    ' Each sub-ledger row prints its ledger name and amount under the Amount
                    ' column, in slno order.
                    Dim Cmd4 As New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", Con1)
                    Dim DR4 As SqlDataReader
                    DR4 = Cmd4.ExecuteReader(CommandBehavior.CloseConnection)
                    With DR4
                        If DR4.HasRows = True Then
                            Do While DR4.Read
                                PStr = PStr & FT(3, DR4.Item("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(DR4.Item("amount"), 2), 11) & vbCrLf
                            Loop
                        End If
                    End With
                    ' The round-off row appears only when the stored roff is nonzero.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2), 11) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    ' Sends Chr(18) on the rule above so the total line prints at normal width,
                    ' then shows the summed quantity and the stored bill amount.
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, tq, 7) & FT(3, FormatNumber(.Item("billamount"), 2), 15) & vbCrLf
                    PStr = PStr & Chr(15) & "No of Items : " & SalesLine & vbCrLf
                    ' The amount in words is split at 70 characters. Text of 85 characters prints
                    ' 70 on the Rupees line and the remaining 15 on an indented second line. Text
                    ' of 70 or fewer characters uses one line.
                    Dim WordLength As Integer = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & vbCrLf
                    If WordLength > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), WordLength - 70), 70) & vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' The "For" company signature line is printed only on real cash bills, not on
                    ' estimates.
                    If IsDummyBill = False Then
                        PStr = PStr & FT(3, "For " & MyCompanyName, 80) & vbCrLf
                        PStr = PStr & vbCrLf
                    End If
                    ' Returns to normal width and sends ESC F to end the bold begun in the header.
                    PStr = PStr & Chr(18) & Chr(27) & "F" & vbCrLf
                    PStr = PStr & vbCrLf
                End With
            End If
        End Using
        ' Only TextBox2 receives the finished text. TextBox1 stays empty after being cleared at
        ' the start.
        TextBox2.Text = PStr
    End Sub


End Class
