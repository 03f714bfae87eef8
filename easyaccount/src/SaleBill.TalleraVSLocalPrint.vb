' Builds a plain-text printout of one sales bill by reading the bill header, the company's contact
' row, the bill's item lines and its extra ledger lines from SQL Server. Each piece is appended,
' in print order, to the shared string PStr along with printer control characters, and the result
' is placed in TextBox2. Column alignment relies on FT with fixed widths, so header, item and
' total lines keep fixed positions on an 80-column layout.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Configuration
Imports System.Data.Sql
Imports easyaccount.Module1

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PStr is appended to and never reset here, so anything it already holds stays at the front of
    ''' the output. TextBox1 is only cleared.
    ''' </summary>
    Private Sub GenerateTalleraVSSaleeBillLocal(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' The five identical ESC-prefixed sequences go out before any bill text, so they come
        ' before the first printed line.
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        Dim LnCntr As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(MyConnectionString)
            cn.Open()
            Dim dr As SqlDataReader
            Dim SqlStr As String = ""
            SqlStr = "SELECT * FROM SalesBillMain WHERE SalesBillID=@SalesBillID"
            Dim cm As SqlCommand = New SqlCommand(SqlStr, cn)
            cm.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            dr = cm.ExecuteReader(CommandBehavior.CloseConnection)
            ' When no SalesBillMain row matches the ID, nothing past the opening escape sequences
            ' is added, and TextBox2 still receives PStr.
            If dr.HasRows Then
                dr.Read()
                PStr = PStr & FT(2, "ESTIMATE", 50) & vbCrLf
                Dim ComDR As SqlDataReader
                Dim ComCM As SqlCommand
                ' Only phone and mobile from the company row are printed, even though more columns
                ' are selected. The Chr(15) here is paired with the Chr(18) that closes the item
                ' section.
                ComCM = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=@CompID", cn)
                ComCM.Parameters.AddWithValue("@CompID", MyCompanyID)
                ComDR = ComCM.ExecuteReader(CommandBehavior.CloseConnection)
                If ComDR.HasRows Then
                    ComDR.Read()
                    PStr = PStr & Chr(15) & FT(3, "PHONE :" & ComDR("phone"), 80) & vbCrLf
                    PStr = PStr & FT(3, "MOBILE :" & ComDR("mobile"), 80) & vbCrLf
                    PStr = PStr & vbCrLf
                End If
                PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                ' The customer and place fields are 51 wide, so "No", "Date" and "Bill Type" start
                ' in the same column on each header line.
                PStr = PStr & "TO : " & FT(1, UCase(dr("customername")), 51) & "No   : " & FormatNumber(dr("salesbillrefno"), 0) & vbCrLf
                PStr = PStr & "     " & FT(1, UCase(dr("place")), 51) & "Date : " & Format(dr("salesdate"), "dd/MM/yyyy") & vbCrLf
                PStr = PStr & FT(1, " ", 51) & "Bill Type : " & UCase(dr("creditcash")) & vbCrLf
                PStr = PStr & vbCrLf
                LnCntr = LnCntr + 4


                PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                LnCntr = LnCntr + 3
                Dim TotalQty As Decimal = 0
                Dim ItemCount As Integer = 0


                ' The item lines come back in slno order, and the join to itemmaster supplies
                ' localname, the name printed in the Particulars column.
                Dim detCM As SqlCommand = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=@SalesBillID ORDER BY salesbilldetail.slno", cn)
                detCM.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                Dim detDR As SqlDataReader = detCM.ExecuteReader(CommandBehavior.CloseConnection)
                With detDR
                    If detDR.HasRows Then
                        Dim SlNo As Integer = 1
                        While detDR.Read
                            ' Only "Multiple" unit types show quantity with the row's own decplace
                            ' decimals, so 2.5 with decplace 2 prints as 2.50. Any other unit type
                            ' is formatted with 0 decimals, so 12.4 prints as 12. The widths
                            ' 4+2+42+7+1+4+9+11 add up to 80, matching the heading and rule lines.
                            If detDR("unittype") = "Multiple" Then
                                PStr = PStr & FT(1, SlNo, 4) & "  " & FT(1, detDR("localname"), 42) & FT(3, FormatNumber(detDR("qty"), detDR("decplace"), , , ), 7) & " " & FT(1, detDR("qtyunit"), 4) & FT(3, FormatNumber(detDR("price"), 2), 9) & FT(3, FormatNumber(detDR("amount"), 2), 11) & vbCrLf
                            Else
                                PStr = PStr & FT(1, SlNo, 4) & "  " & FT(1, detDR("localname"), 42) & FT(3, FormatNumber(detDR("qty"), 0), 7) & " " & FT(1, detDR("qtyunit"), 4) & FT(3, FormatNumber(detDR("price"), 2), 9) & FT(3, FormatNumber(detDR("amount"), 2), 11) & vbCrLf
                            End If
                            ' TotalQty adds the raw qty, not the rounded figure shown on the line,
                            ' so the printed total can differ from the sum of the printed
                            ' quantities.
                            TotalQty = TotalQty + detDR("qty")
                            SlNo = SlNo + 1
                            LnCntr = LnCntr + 1
                            ItemCount = ItemCount + 1
                        End While
                    End If
                End With
                PStr = PStr & vbCrLf
                PStr = PStr & vbCrLf
                ' Extra ledger rows from salesbillsub, such as charges, print as name and amount
                ' in 43+25+11 columns, so each amount ends in the same column as the item amounts.
                detCM = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=@SalesBillID ORDER BY slno", cn)
                detCM.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                detDR = detCM.ExecuteReader(CommandBehavior.CloseConnection)
                With detDR
                    If detDR.HasRows Then
                        While detDR.Read
                            PStr = PStr & FT(3, detDR("ledgername"), 43) & FT(1, " ", 25) & FT(3, FormatNumber(detDR("amount"), 2), 11) & vbCrLf
                        End While
                    End If
                End With
                ' A round-off line is added only when roff is nonzero.
                If CDec(dr("roff")) <> 0 Then
                    PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 25) & FT(3, FormatNumber(dr("roff"), 2), 11) & vbCrLf
                End If
                PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                ' TotalQty is passed to FT unformatted, while the bill amount is formatted to 2
                ' decimals in a 15-wide field.
                PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, TotalQty, 7) & FT(3, FormatNumber(dr("billamount"), 2), 15) & vbCrLf
                PStr = PStr & Chr(15) & "No of Items : " & ItemCount & vbCrLf
                Dim AmountInWord As Integer = 0
                ' Takes the length of the amount in words so the text can wrap after 70
                ' characters. For example, 95 characters print as the first 70 on the "Rupees : "
                ' line, then the last 25 on a second line indented 9 spaces, the width of "Rupees
                ' : ".
                AmountInWord = Len(UCase(AmtInWord(dr("billamount"), True)))
                PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(dr("billamount"), True)), 70), 70) & vbCrLf
                If AmountInWord > 70 Then
                    PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(dr("billamount"), True)), (AmountInWord - 70)), 70) & vbCrLf
                End If
                PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                PStr = PStr & "E&OE. Subject to Tiruchengodu Jurisdiction." & vbCrLf
                PStr = PStr & "GOODS ONCE SOLD CAN NOT BE TAKEN BACK" & vbCrLf
                ' The transit-damage and shade notice is printed only when remarks holds exactly
                ' "1".
                If dr("remarks") = "1" Then
                    PStr = PStr & "We are not responsible for transit damage. ""Shade and size"" variation is" & vbCrLf
                    PStr = PStr & "inherent in ceramic industry." & vbCrLf
                End If
                ' The closing Chr(18) and the run of blank lines come after the footer text.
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
            End If
        End Using
        ' The finished text goes to TextBox2 whether or not a bill was found.
        TextBox2.Text = PStr
    End Sub

End Class
