' Builds the printable text of one sales bill as a single string with printer control characters
' and shows it in the form's second text box. The bill's main row, the company's phone and mobile,
' the item lines joined with the item master, and the bill's extra ledger lines are all read over
' one connection. The main row stays current throughout, so its round-off, total and remarks can
' be written after the other readers have run. Output builds up in the shared PStr field, which is
' only appended to here, so text left in it from an earlier call stays in front of this bill.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

#Region "Renmedor"

    ''' <summary>
    ''' Lays out an 80-column bill for the given SalesBillID: header, numbered item rows, ledger
    ''' lines, round-off, totals, amount in words and remarks, in that order.
    ''' </summary>
    Private Sub GenerateMitedorSalesBill(ByVal ExSalesBillID As Integer)
        Dim MyReader, MyReader2, MyReader3 As SqlDataReader
        Dim MyCommand, MyCommand2, MyCommand3 As SqlCommand
        Dim SqlString As String
        Dim FndLineCount As Integer = 0
        Dim MyConnectionString As String

        ' Both text boxes are emptied, but the result goes only into TextBox2.
        TextBox1.Text = ""
        TextBox2.Text = ""

        FndLineCount = 0

        ' The same escape sequence is sent six times before any bill text, so it always leads the
        ' output, even when the bill is not found.
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"
        PStr = PStr & Chr(27) & "j8"

        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(MyConnectionString)

            MyConnection.Open()

            SqlString = ""
            SqlString = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MyCommand = New SqlCommand(SqlString, MyConnection)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            ' Only the first matching main row is read. If the ID matches nothing, the body is
            ' skipped and TextBox2 gets only the escape prefix plus whatever PStr already held.
            If MyReader.HasRows = True Then
                With MyReader
                    .Read()

                    PStr &= GeneralSetting.FT(2, "ESTIMATE", 50) & vbCrLf

                    ' The phone and mobile lines are optional: with no company row for MyCompanyID
                    ' they are simply left out, and the header goes straight to the dashed rule.
                    MyCommand3 = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast " & _
                                                "WHERE compid=" & GeneralSetting.MyCompanyID, MyConnection)

                    MyReader3 = MyCommand3.ExecuteReader(CommandBehavior.CloseConnection)

                    If MyReader3.HasRows = True Then
                        MyReader3.Read()
                        PStr &= Chr(15) & GeneralSetting.FT(3, "PHONE :" & MyReader3!phone, 80) & vbCrLf

                        PStr &= GeneralSetting.FT(3, "MOBILE :" & MyReader3!mobile, 78) & vbCrLf
                        PStr &= vbCrLf
                    End If

                    PStr = PStr & "------------------------------------------------------------------------" & _
                                  "--------" & vbCrLf
                    PStr = PStr & "TO : " & GeneralSetting.FT(1, UCase(MyReader!customername), 54) & "No   : " & _
                    FormatNumber(MyReader!salesbillrefno, 0) & vbCrLf
                    PStr = PStr & "     " & GeneralSetting.FT(1, UCase(MyReader!place), 54) & "Date : " & Format(MyReader!salesdate, "dd/MM/yyyy") & vbCrLf

                    PStr = PStr & vbCrLf
                    FndLineCount += 4

                    PStr = PStr & "------------------------------------------------------------------------" & _
                                   "--------" & vbCrLf

                    ' The column headings line up with the row widths below: 4+2+42+7+1+4+9+11 =
                    ' 80, the same as the 80-dash rule.
                    PStr = PStr & "SNo.  Particulars                                   Qty" & _
                    "          Rate     Amount" & vbCrLf

                    PStr = PStr & "------------------------------------------------------------------------" & _
                                "--------" & vbCrLf
                    FndLineCount += 3

                    Dim TotQty As Decimal = 0
                    Dim count, xx As Integer

                    xx = 0
                    count = 0
                    ' Rows come back in slno order, so serial numbers follow the order in which
                    ' lines were entered.
                    MyCommand2 = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, itemmaster.localname, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", MyConnection)
                    MyReader2 = MyCommand2.ExecuteReader(CommandBehavior.CloseConnection)

                    With MyReader2
                        If MyReader2.HasRows = True Then
                            count = 1
                            Do While .Read()
                                ' Quantities show decimals only for "Multiple" unit items, using
                                ' the row's decplace. Any other item is printed with 0 decimals,
                                ' so 2.75 shows as 3 while TotQty still adds 2.75.
                                If MyReader2!unittype = "Multiple" Then
                                    PStr = PStr & GeneralSetting.FT(1, count, 4) & "  " & GeneralSetting.FT(1, MyReader2!itemname, 42) & GeneralSetting.FT(3, FormatNumber(MyReader2!qty, MyReader2!decplace), 7) & " " & GeneralSetting.FT(1, MyReader2!qtyunit, 4) & GeneralSetting.FT(3, FormatNumber(MyReader2!price, 2), 9) & GeneralSetting.FT(3, FormatNumber(MyReader2!amount, 2), 11) & vbCrLf
                                Else
                                    PStr = PStr & GeneralSetting.FT(1, count, 4) & "  " & GeneralSetting.FT(1, MyReader2!itemname, 42) & GeneralSetting.FT(3, FormatNumber(MyReader2!qty, 0), 7) & " " & GeneralSetting.FT(1, MyReader2!qtyunit, 4) & GeneralSetting.FT(3, FormatNumber(MyReader2!price, 2), 9) & GeneralSetting.FT(3, FormatNumber(MyReader2!amount, 2), 11) & vbCrLf
                                End If


                                ' TotQty is a Decimal, so a fractional quantity carries
                                ' into the total as entered.
                                TotQty = TotQty + MyReader2!qty


                                ' count gives the printed serial number and starts at 1. xx starts
                                ' at 0 and rises with it, so after the loop xx holds the number of
                                ' item rows.
                                count = count + 1
                                FndLineCount += 1
                                xx += 1
                            Loop
                        End If
                    End With

                    PStr = PStr & vbCrLf

                    PStr = PStr & vbCrLf

                    ' Each extra ledger line uses widths 43+26+11 = 80, which puts its amount
                    ' under the item Amount column.
                    MyCommand2 = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyConnection)
                    MyReader2 = MyCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader2
                        If MyReader2.HasRows = True Then
                            Do While .Read()
                                PStr = PStr & GeneralSetting.FT(3, MyReader2!ledgername, 43) & GeneralSetting.FT(1, " ", 26) & GeneralSetting.FT(3, FormatNumber(MyReader2!amount, 2), 11) & vbCrLf
                            Loop
                        End If
                    End With


                    ' Round-off is printed only when it is nonzero, using the same 80-column
                    ' layout as the ledger lines.
                    If CDec(MyReader!roff) <> 0 Then
                        PStr = PStr & GeneralSetting.FT(3, "ROUND OFF", 43) & GeneralSetting.FT(3, " ", 26) & GeneralSetting.FT(3, FormatNumber(MyReader!roff, 2), 11) & vbCrLf
                    End If

                    ' The Chr(18) here closes the Chr(15) section opened at the phone line, so the
                    ' total line prints in the other mode. Its widths are 25+7+15.
                    PStr = PStr & "-------------------------------------------------------------------------" & _
                    "-------" & Chr(18) & vbCrLf
                    ' The quantity total is the unrounded sum of all item quantities. The amount
                    ' is the bill's stored billamount, not a sum of the printed rows.
                    PStr = PStr & GeneralSetting.FT(3, " TOTAL AMOUNT", 25) & _
                    GeneralSetting.FT(3, TotQty, 7) & _
                    GeneralSetting.FT(3, FormatNumber(MyReader!billamount, 2), 15) & vbCrLf



                    PStr = PStr & Chr(15) & "No of Items : " & xx & vbCrLf



                    Dim Mx_Amt_Len As Integer

                    ' The amount in words is split at 70 characters. For a 95-character text, the
                    ' first 70 go on the "Rupees : " line and the last 25 go on a second line,
                    ' indented 9 spaces to match that label.
                    Mx_Amt_Len = Len(UCase(AmtInWord(MyReader!billamount, True)))

                    PStr = PStr & "Rupees : " & (GeneralSetting.FT(1, Strings.Left(UCase(AmtInWord(MyReader!billamount, True)), 70), 70)) & vbCrLf

                    If Mx_Amt_Len > 70 Then
                        PStr = PStr & "         " & (GeneralSetting.FT(1, Strings.Right(UCase(AmtInWord(MyReader!billamount, True)), Mx_Amt_Len - 70), 70)) & vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' Remarks come from the main row, which is still current after the other
                    ' readers have run.
                    PStr = PStr & GeneralSetting.FT(1, "REMARKS : " & MyReader!remarks, 80) & vbCrLf

                    ' This Chr(18) ends the Chr(15) section opened before the item count. The ten
                    ' blank lines after it end the bill.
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

            ' The text box receives the whole accumulated PStr, prefix included, whether or not a
            ' bill row was found.
            Me.TextBox2.Text = PStr
        End Using
    End Sub
#End Region
End Class
