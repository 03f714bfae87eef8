' Builds a plain-text sales bill for one bill ID as fixed-width lines with embedded control
' characters, and shows the result in TextBox2. The single method reads the bill header, the
' company and customer mobile numbers, the item lines and the extra charge lines from SQL Server.
' It accumulates everything in the shared PStr field and keeps a running line count so that the
' charge and total block starts at a fixed depth. The connection string comes from the
' "MyConnectionString" application setting.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region "NEW OPD SLIP"

    ''' <summary>
    ''' Clears both text boxes and PStr first, so output from a previous bill never carries over. If
    ''' the bill ID has no SalesBillMain row, TextBox2 receives only the leading control sequences.
    ''' </summary>
    Private Sub GenerateSMSSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""

        ' The same escape-prefixed sequence is sent five times before any text.
        PStr &= Chr(27) & "j" & Chr(56)
        PStr &= Chr(27) & "j" & Chr(56)
        PStr &= Chr(27) & "j" & Chr(56)
        PStr &= Chr(27) & "j" & Chr(56)
        PStr &= Chr(27) & "j" & Chr(56)

        ' Counts the header and item lines written so far; the padding loop below uses it to
        ' decide how many blank lines to add.
        Dim MyLineCount As Integer = 0

        Dim MyStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Mycon As New SqlConnection(MyStr)
            Mycon.Open()
            Dim dtr As SqlDataReader
            Dim Mycmd As SqlCommand

            Dim MyQuery As String = ""

            MyQuery = "SELECT * FROM SalesBillMain WHERE SalesBillID=@SalesBillID"
            Mycmd = New SqlCommand(MyQuery, Mycon)
            Mycmd.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            dtr = Mycmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dtr.HasRows = True Then
                dtr.Read()

                Dim dtr1, dtr2, dtr3 As SqlDataReader
                Dim Flen As Integer
                Dim mycmd1, mycmd2, mycmd3 As SqlCommand
                Dim TotQty As Decimal
                Dim Sno, I As Integer

                ' The company mobile line is written and counted only when a compmast row exists
                ' for MyCompanyID.
                mycmd1 = New SqlCommand("SELECT mobile FROM compmast WHERE compid=@compid", Mycon)
                mycmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                dtr1 = mycmd1.ExecuteReader(CommandBehavior.CloseConnection)
                With dtr1
                    If dtr1.HasRows Then
                        dtr1.Read()

                        PStr &= Chr(27) & "E" & FT(3, "MOBILE :" & dtr1("mobile"), 50) & vbCrLf
                        MyLineCount += 1

                    End If
                End With


                PStr &= Chr(27) & "E" & FT(2, UCase(dtr("creditcash")), 50) & vbCrLf
                PStr &= vbCrLf
                PStr &= Chr(15) & CurBalance.Replicate("-", 80) & vbCrLf
                ' The 5-character "TO : " prefix plus the width of 54 places "Bill No" and "Bill
                ' Date" at the same column on both lines.
                PStr &= "TO : " & FT(1, UCase(dtr("customername")), 54) & "Bill No    " & FormatNumber(dtr("salesbillrefno"), 0) & vbCrLf
                PStr &= "     " & FT(1, UCase(dtr("place")), 54) & "Bill Date  " & Format(dtr("salesdate"), "dd/MM/yyyy") & vbCrLf


                ' The customer's mobile is matched on both the bill's Customerid and the current
                ' company. It is written and counted only if such a party row exists.
                mycmd3 = New SqlCommand("SELECT mobile FROM partymast WHERE partyid=@partyid and compid=@compid", Mycon)
                mycmd3.Parameters.AddWithValue("@partyid", dtr("Customerid"))
                mycmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                dtr3 = mycmd3.ExecuteReader(CommandBehavior.CloseConnection)
                If dtr3.HasRows Then
                    dtr3.Read()

                    PStr &= "     " & FT(1, "MOBILE :" & dtr3("mobile"), 50) & vbCrLf
                    MyLineCount += 1
                End If

                PStr &= vbCrLf
                ' Counts the fixed header lines as one block. The optional mobile lines were
                ' already counted one by one above.
                MyLineCount += 4

                PStr &= "--------------------------------------------------------------------------------" & vbCrLf
                PStr &= "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & vbCrLf
                PStr &= "--------------------------------------------------------------------------------" & vbCrLf

                MyLineCount += 3
                TotQty = 0
                Sno = 0
                mycmd2 = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=@salesbillid ORDER BY salesbilldetail.slno", Mycon)
                mycmd2.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
                dtr2 = mycmd2.ExecuteReader(CommandBehavior.CloseConnection)
                With dtr2
                    If dtr2.HasRows Then

                        I = 1
                        Do While dtr2.Read()
                            ' Quantities for "Multiple" unit types use the row's decplace, so 1.25
                            ' with decplace 2 prints "1.25". Other unit types use zero decimals,
                            ' so the same quantity prints "1". Width arguments 4+2+42+7+1+4+9+11
                            ' total 80, which matches the dash rules.
                            If dtr2("unittype") = "Multiple" Then
                                PStr &= FT(3, I, 4) & "  " & FT(1, dtr2("itemname") & " " & dtr2("description"), 42) & FT(3, FormatNumber(dtr2("qty"), dtr2("decplace")), 7) & " " & FT(1, dtr2("qtyunit"), 4) & FT(3, FormatNumber(dtr2("price"), 2), 9) & FT(3, FormatNumber(dtr2("amount"), 2), 11) & vbCrLf
                            Else
                                PStr &= FT(3, I, 4) & "  " & FT(1, dtr2("itemname") & " " & dtr2("description"), 42) & FT(3, FormatNumber(dtr2("qty"), 0), 7) & " " & FT(1, dtr2("qtyunit"), 4) & FT(3, FormatNumber(dtr2("price"), 2), 9) & FT(3, FormatNumber(dtr2("amount"), 2), 11) & vbCrLf
                            End If
                            TotQty = TotQty + dtr2("qty")
                            I += 1
                            MyLineCount += 1
                            Sno += 1
                        Loop
                    End If
                End With

                ' Pads with blank lines from the current count up to 34 minus
                ' (GetSalesSubBillLine() + 11). For example, a count of 10 and a return of 3 give
                ' a bound of 20, so 11 blank lines are added. When the count is already past the
                ' bound, no blank lines are added.
                For Flen = MyLineCount To 34 - (GetSalesSubBillLine() + 11)
                    PStr &= vbCrLf
                Next
                ' Reuses mycmd2 and dtr2 for the bill's extra ledger rows in slno order. The
                ' widths 43+26+11 keep the amounts in the same 80-column layout.
                mycmd2 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=@salesbillid ORDER BY slno", Mycon)
                mycmd2.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
                dtr2 = mycmd2.ExecuteReader(CommandBehavior.CloseConnection)
                With dtr2
                    If dtr2.HasRows Then
                        Do While dtr2.Read()
                            PStr &= FT(3, dtr2("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(dtr2("amount"), 2), 11) & vbCrLf
                        Loop
                    End If
                End With

                ' The round-off row appears only when roff is nonzero.
                If CDec(dtr("roff")) <> 0 Then
                    PStr &= FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(dtr("roff"), 2), 11) & vbCrLf
                End If

                PStr &= "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                PStr &= FT(3, " TOTAL AMOUNT", 25) & FT(3, TotQty, 7) & FT(3, FormatNumber(dtr("billamount"), 2), 15) & vbCrLf

                PStr &= Chr(15) & "No of Items : " & Sno & vbCrLf

                ' Splits the amount in words at 70 characters. A 95-character phrase prints 70
                ' characters after "Rupees : " and the remaining 25 on an indented second line.
                Flen = Len(UCase(AmtInWord(dtr.Item("billamount"), True)))
                PStr &= "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(dtr.Item("billamount"), True)), 70), 70) & vbCrLf
                If Flen > 70 Then
                    PStr &= "         " & FT(1, Strings.Right(UCase(AmtInWord(dtr.Item("billamount"), True)), Flen - 70), 70) & vbCrLf
                End If


                PStr &= "--------------------------------------------------------------------------------" & vbCrLf
                PStr &= vbCrLf
                ' Trailing blank lines end the bill.
                PStr &= Chr(18) & Chr(27) & "F" & vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf
                PStr &= vbCrLf

            End If

        End Using

        ' Runs even when no bill row was found.
        TextBox2.Text = PStr

    End Sub

#End Region

End Class
