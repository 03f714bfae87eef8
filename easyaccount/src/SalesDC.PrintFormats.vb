' Builds the printable text of a sales delivery challan for one SalesDCMain record in one of three
' layouts, and filters a purchase description grid as the user types. Each generator clears
' TextBox1, TextBox2 and the shared PStr field. It then opens a connection from the
' MyConnectionString app setting and reads the header row. Next it reads the detail rows ordered
' by slno, accumulates totals, pads the body with blank lines to a fixed height and writes the
' footer. The finished text, including embedded printer control characters, goes into TextBox2.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the 80-column layout: company address header from compmast, customer and DC
    ''' number/date, a numbered item table, totals, the amount in words and a signature line.
    ''' </summary>
    Private Sub GenerateMireLiaSalesBill(ByVal ExSalesBillID As Integer)

        TextBox1.Text = ""
        TextBox2.Text = ""

        ' PStr is shared by all three generators and only ever appended to, so it must be reset
        ' here or the previous challan's text would be carried into this one.
        PStr = ""

        ' Counts printed lines from the top so the loop near the end can pad the item area to a
        ' fixed page height.
        Dim NoofDetailLines As Integer = 0
        Dim MyConnString As String
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")

        Using Myconn As New SqlConnection(MyConnString)
            Myconn.Open()

            Dim MySqlCmd1, MySqlCmd2 As SqlCommand
            Dim MySqlDataReader1 As SqlDataReader
            Dim MyCommand As String
            MyCommand = ""

            MyCommand = "SELECT * FROM SalesDCMain WHERE SalesDCID=@SalesDCID"
            MySqlCmd1 = New SqlCommand(MyCommand, Myconn)
            MySqlCmd1.Parameters.AddWithValue("@SalesDCID", ExSalesBillID)

            ' If no SalesDCMain row matches the ID, the whole block is skipped and TextBox2 is
            ' left empty.
            MySqlDataReader1 = MySqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader1.HasRows Then

                With MySqlDataReader1
                    ' Only the first matching row is read; every later header field comes from it
                    ' through the With block.
                    .Read()

                    ' The company details come from compmast keyed on GeneralSetting.MyCompanyID,
                    ' not on any column of the challan.
                    MySqlCmd2 = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin FROM compmast WHERE compid=@compid", Myconn)
                    MySqlCmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    Dim MySqlDataReader2 As SqlDataReader = MySqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)

                    With MySqlDataReader2
                        ' When compmast has no row, both the company header and its line count are
                        ' skipped, so the padding loop adds more blank lines instead.
                        If MySqlDataReader2.HasRows Then
                            MySqlDataReader2.Read()

                            ' Chr(27)+"E" is the ESC/P code that turns on emphasized printing; it
                            ' stays on until Chr(27)+"F" is sent at the end of this layout.
                            PStr = PStr & "" + Chr(27) + "E" & GeneralSetting.FT(1, " ", 8) & "-" & GeneralSetting.FT(2, "DELIVERY CHALLAN", 16) & "-" & GeneralSetting.FT(1, " ", 8) & GeneralSetting.FT(3, "MOBILE :" & MySqlDataReader2("mobile"), 18) + vbCrLf

                            PStr = PStr & vbCrLf
                            PStr = PStr & "" & GeneralSetting.FT(2, UCase(GeneralSetting.MyCompanyName), 50) & vbCrLf
                            PStr = PStr & "" & GeneralSetting.FT(2, UCase(MySqlDataReader2("street") & " " & MySqlDataReader2("area")), 50) & vbCrLf
                            Dim MyHStr1 As String = UCase(MySqlDataReader2("place") & " - " & MySqlDataReader2("pincode"))
                            PStr = PStr & "" & GeneralSetting.FT(2, MyHStr1, 50) & vbCrLf
                            PStr = PStr & "" & GeneralSetting.FT(2, "TIN NO : " & MySqlDataReader2("tin"), 50) & vbCrLf

                            NoofDetailLines = NoofDetailLines + 5
                        End If
                    End With

                    ' Chr(15) selects condensed printing for the 80-character body; Chr(18)
                    ' cancels it again before the totals row.
                    PStr = PStr & "" + Chr(15) + "" & CurBalance.Replicate("-", 80) & "" & vbCrLf
                    PStr = PStr & "" & "TO : " & GeneralSetting.FT(1, UCase(.Item("customername")), 54) & "DC NO      " & FormatNumber(.Item("DCNO"), 0) & "" & vbCrLf
                    PStr = PStr & "" & "     " & GeneralSetting.FT(1, UCase(.Item("place")), 54) & "DC Date    " & Format(.Item("DCDATE"), "dd/MM/yyyy") & "" & vbCrLf
                    PStr = PStr & "" & vbCrLf

                    ' Four lines: the rule, the TO line, the place line and the blank line.
                    NoofDetailLines = NoofDetailLines + 4

                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf

                    NoofDetailLines = NoofDetailLines + 3

                    Dim TotCrtn As Integer = 0
                    Dim TotItems As Integer = 0
                    Dim TotAmt As Decimal = 0
                    Dim I As Integer

                    MySqlCmd2 = New SqlCommand("SELECT salesdcsub.vatper, salesdcsub.itemname, salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.price, salesdcsub.amount, itemmaster.manufacturer, salesdcsub.itemcode, salesdcsub.description FROM salesdcsub INNER JOIN itemmaster ON salesdcsub.itemid=itemmaster.itemid WHERE salesdcsub.salesdcid=@salesdcid ORDER BY salesdcsub.slno", Myconn)
                    MySqlCmd2.Parameters.AddWithValue("@salesdcid", ExSalesBillID)
                    Dim MySqlDataReader3 As SqlDataReader = MySqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)

                    With MySqlDataReader3
                        If MySqlDataReader3.HasRows = True Then
                            I = 1
                            While MySqlDataReader3.Read = True
                                PStr = PStr & GeneralSetting.FT(3, CStr(I), 4) & "  " & GeneralSetting.FT(1, MySqlDataReader3("itemcode") & " " & MySqlDataReader3("itemname") & " " & MySqlDataReader3("description"), 42) & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("qty"), 0), 7) & " " & GeneralSetting.FT(1, MySqlDataReader3("qtyunit"), 4) & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("price"), 2), 9) & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("amount"), 2), 11) & vbCrLf
                                ' TotCrtn is an Integer, so a fractional qty is rounded when added
                                ' to it. VB's Integer conversion rounds halves to even, e.g. 2.5
                                ' becomes 2.
                                TotCrtn = TotCrtn + MySqlDataReader3("qty")
                                ' The total uses the stored amount column, not price times qty.
                                TotAmt = TotAmt + MySqlDataReader3("amount")
                                I = I + 1
                                NoofDetailLines = NoofDetailLines + 1
                                TotItems = TotItems + 1
                            End While
                        End If
                    End With

                    ' Adds one blank line for each value from NoofDetailLines up to 23. For
                    ' example, 5+4+3 header lines plus 3 items gives 15, so 9 blank lines are
                    ' added. At 24 or more lines, nothing is added.
                    For I = NoofDetailLines To 23
                        PStr = PStr & vbCrLf
                    Next

                    PStr = PStr & "--------------------------------------------------------------------------------" + Chr(18) & vbCrLf
                    ' The quantity total and amount total sit on one row, with Chr(18) already
                    ' sent so this row prints at normal width.
                    PStr = PStr & GeneralSetting.FT(3, " TOTAL AMOUNT", 25) & GeneralSetting.FT(3, TotCrtn, 7) & GeneralSetting.FT(3, FormatNumber(TotAmt, 2), 15) & vbCrLf
                    PStr = PStr & "" + Chr(15) + "No of Items : " & TotItems & "" & vbCrLf

                    Dim MyLen As Integer
                    ' The amount in words is measured after upper-casing so it can be split across
                    ' two lines of 70 characters.
                    MyLen = Len(UCase(AmtInWord(TotAmt, True)))

                    ' The first 70 characters go on the Rupees line. Any remainder is taken from
                    ' the right end of the text, so both pieces together cover the whole phrase.
                    PStr = PStr & "Rupees : " & GeneralSetting.FT(1, Strings.Left(UCase(AmtInWord(TotAmt, True)), 70), 70) & vbCrLf
                    If MyLen > 70 Then
                        PStr = PStr & "         " & GeneralSetting.FT(1, Strings.Right(UCase(AmtInWord(TotAmt, True)), MyLen - 70), 70) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf

                    PStr = PStr & GeneralSetting.FT(3, "For " + GeneralSetting.MyCompanyName, 80) & "" & vbCrLf
                    PStr = PStr & "" & vbCrLf

                    ' Chr(18) leaves condensed mode and Chr(27)+"F" ends the emphasized printing
                    ' started in the header.
                    PStr = PStr + Chr(18) + Chr(27) + "F" + vbCrLf

                    PStr = PStr & "" & vbCrLf
                End With
            End If
        End Using

        ' Only TextBox2 receives the result; TextBox1 stays cleared.
        TextBox2.Text = PStr

    End Sub

    ''' <summary>
    ''' Builds the 50-column, pipe-separated layout with no company header. It shows DCREfno and
    ''' dcrefdate, using CSDateFormat, rather than DCNO and DCDATE.
    ''' </summary>
    Private Sub GenerateSCASalesBill(ByVal ExSalesBillID As Integer)

        TextBox1.Text = ""
        TextBox2.Text = ""

        PStr = ""

        Dim MyConnString As String
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")

        Using Myconn As New SqlConnection(MyConnString)
            Myconn.Open()

            Dim MySqlCmd1, MySqlCmd2 As SqlCommand
            Dim MySqlDataReader1 As SqlDataReader
            Dim MyCommand As String
            MyCommand = ""

            MyCommand = "SELECT * FROM SalesDCMain WHERE SalesDCID=@SalesDCID"
            MySqlCmd1 = New SqlCommand(MyCommand, Myconn)
            MySqlCmd1.Parameters.AddWithValue("@SalesDCID", ExSalesBillID)

            MySqlDataReader1 = MySqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader1.HasRows Then

                With MySqlDataReader1
                    .Read()

                    PStr = PStr & vbCrLf
                    ' Turns on emphasized printing for the title with ESC E.
                    PStr = PStr + Chr(27) + "E" + GeneralSetting.FT(2, "DELIVERY CHALLAN", 50) + vbCrLf
                    PStr = PStr & vbCrLf

                    PStr = PStr & "" & GeneralSetting.FT(1, "DC NO :" & FormatNumber(.Item("DCREfno"), 0), 30) & GeneralSetting.FT(3, "DATE :" & Format(.Item("dcrefdate"), CSDateFormat), 20) & vbCrLf
                    PStr = PStr & "" & vbCrLf
                    PStr = PStr & "TO M/S. :" & GeneralSetting.FT(1, .Item("customername"), 29) & vbCrLf
                    PStr = PStr & "         " & GeneralSetting.FT(1, .Item("place"), 29) & vbCrLf
                    PStr = PStr & "" & vbCrLf
                    PStr = PStr & "--------------------------------------------------" & vbCrLf
                    PStr = PStr & "SL.NO|    DESCRIPTION     | QTY|   RATE|    AMOUNT" & vbCrLf
                    PStr = PStr & "--------------------------------------------------" & vbCrLf

                    Dim NoofDetailLines As Integer = 0
                    Dim TotCrtn As Integer = 0
                    Dim TotAmt As Decimal = 0
                    Dim I As Integer

                    ' Joins itemmaster only to fetch manufacturer, which this layout prints in
                    ' place of the item name. Detail rows whose itemid has no itemmaster row are
                    ' left out by the inner join.
                    MySqlCmd2 = New SqlCommand("SELECT salesdcsub.itemname, salesdcsub.qty, salesdcsub.price, salesdcsub.amount, itemmaster.manufacturer, salesdcsub.itemcode FROM salesdcsub INNER JOIN itemmaster ON salesdcsub.itemid=itemmaster.itemid WHERE salesdcsub.salesdcid=@salesdcid ORDER BY salesdcsub.slno", Myconn)
                    MySqlCmd2.Parameters.AddWithValue("@salesdcid", ExSalesBillID)
                    Dim MySqlDataReader3 As SqlDataReader = MySqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)

                    With MySqlDataReader3
                        If MySqlDataReader3.HasRows = True Then
                            I = 1
                            While MySqlDataReader3.Read = True
                                ' Price is printed with no decimals and amount with two, while the
                                ' total still sums the stored amount values.
                                PStr = PStr & GeneralSetting.FT(1, I, 5) & "|" & GeneralSetting.FT(1, MySqlDataReader3("itemcode") & " " & MySqlDataReader3("manufacturer"), 20) & "|" & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("qty"), 0), 4) & "|" & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("price"), 0), 7) & "|" & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("amount"), 2), 9) & vbCrLf
                                TotCrtn = TotCrtn + MySqlDataReader3("qty")
                                TotAmt = TotAmt + MySqlDataReader3("amount")
                                I = I + 1
                                NoofDetailLines = NoofDetailLines + 1
                            End While
                        End If
                    End With

                    ' Tops the table up to at least 12 rows with empty pipe-separated cells, so
                    ' the ruled columns continue. For example, 4 items give I = 4 to 11, which is
                    ' 8 empty rows; with no items, 12 rows are added.
                    For I = NoofDetailLines To 11
                        PStr = PStr & "" & GeneralSetting.FT(1, " ", 5) & "|" & GeneralSetting.FT(1, " ", 20) & "|" & GeneralSetting.FT(3, " ", 4) & "|" & GeneralSetting.FT(3, " ", 7) & "|" & GeneralSetting.FT(3, " ", 9) & vbCrLf
                        NoofDetailLines = NoofDetailLines + 1
                    Next

                    PStr = PStr & "--------------------------------------------------" & vbCrLf
                    ' The total row places the quantity sum and amount sum under their columns,
                    ' with spaces instead of pipes.
                    PStr = PStr & "" & GeneralSetting.FT(1, " ", 6) & GeneralSetting.FT(2, " TOTAL", 20) & " " & GeneralSetting.FT(3, TotCrtn, 4) & " " & GeneralSetting.FT(3, FormatNumber(TotAmt, 2), 17) & vbCrLf

                    PStr = PStr & "--------------------------------------------------" & vbCrLf

                    PStr = PStr & "" & vbCrLf

                    ' The transport name comes from the same SalesDCMain row read at the start.
                    PStr = PStr & GeneralSetting.FT(1, "THROUGH : " & .Item("transportname"), 50) & vbCrLf
                    PStr = PStr & "" & vbCrLf
                    PStr = PStr & "" & vbCrLf
                End With
            End If
        End Using

        TextBox2.Text = PStr

    End Sub

    ''' <summary>
    ''' Builds a layout that starts four lines down, with the customer on the left and the challan
    ''' number and date on the right. It lists items, then prints a single discount figure instead
    ''' of a grand total.
    ''' </summary>
    Private Sub GenerateBRSSalesBill(ByVal ExSalesDCID As Integer)

        TextBox1.Text = ""
        TextBox2.Text = ""

        PStr = ""

        Dim NoofDetailLines As Integer = 0
        Dim MyConnString As String
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")

        Using Myconn As New SqlConnection(MyConnString)
            Myconn.Open()

            Dim MySqlCmd1, MySqlCmd2 As SqlCommand
            Dim MySqlDataReader1 As SqlDataReader
            Dim MyCommand As String
            MyCommand = ""

            MyCommand = "SELECT * FROM SalesDCMain WHERE SalesDCID=@SalesDCID"
            MySqlCmd1 = New SqlCommand(MyCommand, Myconn)
            MySqlCmd1.Parameters.AddWithValue("@SalesDCID", ExSalesDCID)

            MySqlDataReader1 = MySqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader1.HasRows Then

                With MySqlDataReader1
                    .Read()

                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' Emphasized printing starts here and is ended by Chr(27)+"F" at the bottom.
                    PStr = PStr & "     " + Chr(27) + "E" + GeneralSetting.FT(1, .Item("customername"), 40) & "DELIVERY CHALLAN" & vbCrLf
                    PStr = PStr & "     " & GeneralSetting.FT(1, .Item("place"), 40) & "DC NO :" & FormatNumber(.Item("dcrefno"), 0) & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 45) & "DATE :" & Format(.Item("dcrefdate"), CSDateFormat) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf

                    NoofDetailLines = 0
                    Dim TotCrtn As Integer = 0
                    Dim TotAmt As Decimal = 0
                    Dim TotDisc As Decimal = 0
                    Dim I As Integer

                    ' Reads salesdcsub on its own, so each detail row is listed whether or not its
                    ' item exists in itemmaster.
                    MySqlCmd2 = New SqlCommand("SELECT * FROM salesdcsub WHERE salesdcid=@salesdcid ORDER BY slno", Myconn)
                    MySqlCmd2.Parameters.AddWithValue("@salesdcid", ExSalesDCID)
                    Dim MySqlDataReader3 As SqlDataReader = MySqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)

                    With MySqlDataReader3
                        If MySqlDataReader3.HasRows = True Then
                            I = 1
                            While MySqlDataReader3.Read = True
                                ' The line value printed here is price times qty computed on the
                                ' fly, not the stored amount column.
                                PStr = PStr & "  " & GeneralSetting.FT(1, I, 4) & GeneralSetting.FT(1, MySqlDataReader3("itemname"), 38) & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("price"), 2), 7) & GeneralSetting.FT(3, FormatNumber(MySqlDataReader3("qty"), 0), 5) & GeneralSetting.FT(3, FormatNumber(CDec(MySqlDataReader3("price") * MySqlDataReader3("qty")), 2), 13) & vbCrLf
                                TotCrtn = TotCrtn + MySqlDataReader3("qty")
                                ' Despite its name, TotAmt collects the discount: qty times price
                                ' divided by 100 times dis, for rows with a positive dis. For
                                ' example, qty 10, price 50 and dis 5 adds 25. TotDisc ends up
                                ' holding only the last positive rate seen.
                                If MySqlDataReader3("dis") > 0 Then
                                    TotAmt = TotAmt + ((CDec(MySqlDataReader3("qty")) * CDec(MySqlDataReader3("price"))) / 100) * MySqlDataReader3("dis")
                                    TotDisc = MySqlDataReader3("dis")
                                End If
                                I = I + 1
                                NoofDetailLines = NoofDetailLines + 1
                            End While
                        End If
                    End With
                    ' Counted as a detail line so the padding below accounts for it.
                    PStr = PStr & "" & vbCrLf
                    NoofDetailLines = NoofDetailLines + 1

                    ' The accumulated discount is printed under the LESS DISCOUNT label.
                    PStr = PStr & "                " & GeneralSetting.FT(1, "LESS DISCOUNT ", 41) & GeneralSetting.FT(3, FormatNumber(TotAmt, 2), 12) & "" & vbCrLf

                    ' Pads until eight lines have been counted, and the discount line is not among
                    ' them. For example, 3 items plus the blank line give 4, so I = 4 to 7 adds 4
                    ' blank lines.
                    For I = NoofDetailLines To 7
                        PStr = PStr & vbCrLf
                        NoofDetailLines = NoofDetailLines + 1
                    Next

                    PStr = PStr & "" & vbCrLf
                    PStr = PStr + Chr(27) + "F" + vbCrLf
                End With
            End If
        End Using

        TextBox2.Text = PStr

    End Sub

    ''' <summary>
    ''' Runs on every text change while UseSalesDescFrPurchase is on. It shows DGVPurBillDetailDesc
    ''' and refills PurBillAllDetail for the item in DataGridView1's current row.
    ''' </summary>
    Private Sub ComboBoxEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.TextChanged
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            ' Blank or whitespace-only text loads every description for the item. Any other text
            ' is passed untrimmed to the LIKE query, whose item and company arguments come in a
            ' different order.
            If Trim(ComboBoxEdit18.Text) = "" Then
                Try
                    ' If DataGridView1 has no current row, the lookup throws and the message is
                    ' shown instead of filtering.
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, GeneralSetting.MyCompanyID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, ComboBoxEdit18.Text, GeneralSetting.MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub

End Class
