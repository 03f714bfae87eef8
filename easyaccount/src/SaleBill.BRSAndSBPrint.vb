' Builds plain-text sales bill printouts in two fixed layouts, looks up party details for them,
' and handles the sales-rep combo box. Each generator reads one SalesBillMain row, then that
' bill's salesbillDetail item rows and salesbillsub charge rows in slno order. It appends
' everything to the form-level PStr string using fixed column offsets and blank-line padding, so
' the totals always land on the same printed row, and finally puts the text in TextBox2. The
' lookup functions each open their own connection from the MyConnectionString setting and return
' an empty string when no party row matches. Because PStr is shared, each generator clears it
' first, so only one bill's text exists at a time.
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lays out the BRS bill: six blank lines, a five-line customer block, five more blanks, item
    ''' lines, charge lines, padding, then totals and the amount in words. MyLine counts lines from
    ''' the first item onward, so the totals block starts at the same body line however many rows
    ''' the bill has.
    ''' </summary>
    Private Sub GenerateBRSSalesBill(ByVal ExSalesBillID As Integer)
        ' Both text boxes and PStr are cleared up front, so a bill id with no main row leaves
        ' TextBox2 empty.
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        PStr = ""

        Dim g As String

        Dim SubTotal As Decimal

        Dim dis As Decimal
        Dim itm_qty As Integer

        Dim MyLine As Integer

        MyLine = 0
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim Scmd As SqlClient.SqlCommand
            Dim sRd As SqlClient.SqlDataReader
            Dim sel_stmt As String = ""
            sel_stmt = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            Scmd = New SqlClient.SqlCommand(sel_stmt, cnn)
            sRd = Scmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    Dim OSPrnCmd As SqlClient.SqlCommand
                    Dim OSPrnRd As SqlClient.SqlDataReader
                    Dim slno As Integer
                    Dim LoopControl As Integer
                    .Read()
                    ' These leading blank lines move the print head down to the first field of the
                    ' preprinted form.
                    For LoopControl = 1 To 6
                        PStr = PStr & vbCrLf
                    Next
                    ' The customer's print name and the bill reference number share this line. The
                    ' escape sequence ESC E opened here stays in effect until the ESC F written
                    ' after the packing details.
                    PStr = PStr & "     " & Chr(27) & "E" & FT(1, GetPrintName(.Item("customerid")), 50) & Chr(14) & FormatNumber(.Item("salesbillrefno"), 0) & Chr(18) & vbCrLf
                    PStr = PStr & "     " & .Item("street") & vbCrLf

                    PStr = PStr & "     " & FT(1, .Item("area"), 50) & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf
                    PStr = PStr & "     " & .Item("place") & vbCrLf
                    PStr = PStr & "     " & Replicate(" ", 50) & GetPartyTIN(.Item("customerid")) & vbCrLf
                    For LoopControl = 1 To 5
                        PStr = PStr & vbCrLf
                    Next
                    ' Counters restart here, so MyLine counts only body lines from this point on.
                    MyLine = 0
                    itm_qty = 0
                    dis = 0
                    OSPrnCmd = New SqlClient.SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cnn)
                    OSPrnRd = OSPrnCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With OSPrnRd
                        If .HasRows Then
                            slno = 1
                            Do While OSPrnRd.Read()
                                ' The serial number comes from the local slno counter, not the
                                ' stored slno column, so printed numbering always runs 1, 2, 3 in
                                ' query order. The line value is qty times price, computed here
                                ' rather than read from the row.
                                PStr = PStr & "  " & FT(1, Format(slno, 0), 4) & FT(1, OSPrnRd.Item("itemname"), 38) & FT(3, FormatNumber(OSPrnRd.Item("qty"), 0), 9) & FT(3, FormatNumber(OSPrnRd.Item("price"), 2), 9) & FT(3, FormatNumber(CDec(OSPrnRd.Item("qty")) * CDec(OSPrnRd.Item("price")), 2), 12) & vbCrLf
                                ' Discount is a percentage of the line value and is summed only
                                ' for positive rates. For example, qty 10 at price 50.00 with dis
                                ' 5 adds 500 / 100 × 5 = 25.00.
                                If OSPrnRd.Item("dis") > 0 Then
                                    dis = dis + ((CDec(OSPrnRd.Item("qty")) * CDec(OSPrnRd.Item("price"))) / 100) * OSPrnRd.Item("dis")
                                End If
                                itm_qty = itm_qty + OSPrnRd.Item("qty")
                                slno = slno + 1
                                MyLine = MyLine + 1
                            Loop
                        End If
                    End With
                    ' Two blank lines separate the items from the charges, and both are counted in
                    ' MyLine.
                    PStr = PStr & vbCrLf
                    MyLine = MyLine + 1
                    PStr = PStr & vbCrLf
                    MyLine = MyLine + 1
                    ' SubTotal starts from the stored main subtotal, and each charge row's amount
                    ' is added to it below.
                    SubTotal = .Item("subtotal")
                    OSPrnCmd = New SqlClient.SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cnn)
                    OSPrnRd = OSPrnCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With OSPrnRd
                        If .HasRows Then
                            Do While OSPrnRd.Read()
                                PStr = PStr & Replicate(" ", 6) & FT(1, OSPrnRd.Item("ledgername"), 56) & FT(3, FormatNumber(OSPrnRd.Item("amount"), 2), 12) & vbCrLf
                                MyLine = MyLine + 1
                                SubTotal = SubTotal + OSPrnRd.Item("amount")
                            Loop
                        End If
                    End With
                    ' The For bound is fixed when the loop starts, so blank lines are added until
                    ' MyLine reaches 27. For example, 5 items + 2 blanks + 1 charge gives MyLine
                    ' 8; the loop runs 19 times and MyLine ends at 27. If MyLine already exceeds
                    ' 26, no padding is added and the totals shift down.
                    For LoopControl = MyLine To 26
                        PStr = PStr & vbCrLf
                        MyLine = MyLine + 1
                    Next
                    MyLine = MyLine + 1
                    ' The first total is stored subtotal plus charges plus the recomputed
                    ' discount. The following lines print the discount, round-off and bill amount,
                    ' each after a 62-space indent.
                    PStr = PStr & FT(3, FormatNumber(itm_qty, 0), 53) & Replicate(" ", 9) & FT(3, FormatNumber(SubTotal + dis, 2), 12) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 62) & FT(3, FormatNumber(dis, 2), 12) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 62) & FT(3, FormatNumber(.Item("roff"), 2), 12) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 62) & FT(3, FormatNumber(.Item("billamount"), 2), 12) & vbCrLf
                    PStr = PStr & vbCrLf
                    ' The amount in words is built from the stored billamount, the same figure
                    ' printed two lines above.
                    PStr = PStr & Replicate(" ", 8) & UCase(AmtInWord(.Item("billamount"), True)) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 12) & FT(1, .Item("manpo"), 47) & .Item("transportname") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 12) & FT(1, .Item("podate"), 47) & .Item("receiptno") & vbCrLf
                    PStr = PStr & vbCrLf
                    ' ESC F closes the sequence opened on the header line.
                    PStr = PStr & Replicate(" ", 12) & .Item("packingdetails") & Chr(27) & "F" & vbCrLf
                End If
            End With
            Me.TextBox2.Text = PStr
        End Using
    End Sub
    ''' <summary>
    ''' Lays out the SB bill: header fields at fixed offsets, item lines, charge lines, padding to a
    ''' fixed row, then total quantity, bill amount and the amount in words. Columns are aligned by
    ''' padding each value with Replicate to a width minus the value's text length.
    ''' </summary>
    Private Sub GenerateSBSalesBill(ByVal ExSalesBillID As Integer)
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        PStr = ""

        Dim g As String
        Dim ItemQty As Decimal
        Dim CountLine As Integer
        CountLine = 0
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim Scmd As SqlClient.SqlCommand
            Dim sRd As SqlClient.SqlDataReader
            Dim sel_stmt As String = ""
            sel_stmt = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            Scmd = New SqlClient.SqlCommand(sel_stmt, cnn)
            sRd = Scmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    Dim OSPrnCmd As SqlClient.SqlCommand
                    Dim OSPrnRd As SqlClient.SqlDataReader
                    Dim slno As Integer
                    Dim LoopControl As Integer
                    .Read()
                    PStr = PStr & vbCrLf
                    ' The date uses CSDateFormat, unlike the BRS layout's fixed dd/MM/yyyy.
                    PStr = PStr & Replicate(" ", 43) & Chr(27) & "E" & Format(.Item("salesbillrefno"), 0) & Replicate(" ", 8) & Format(.Item("salesdate"), CSDateFormat) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 44) & .Item("dcnos") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' PO numbers are padded to 7 characters so the PO date starts at a fixed
                    ' column; for example, "A12" gets 4 spaces.
                    PStr = PStr & Replicate(" ", 44) & .Item("ponos") & Replicate(" ", 7 - (.Item("ponos").ToString.Length)) & .Item("podate") & vbCrLf
                    PStr = PStr & Replicate(" ", 6) & GetPrintName(.Item("customerid")) & vbCrLf
                    PStr = PStr & Replicate(" ", 6) & .Item("street") & vbCrLf
                    PStr = PStr & Replicate(" ", 6) & .Item("area") & vbCrLf
                    PStr = PStr & Replicate(" ", 6) & .Item("place") & vbCrLf
                    ' The transport name is cut to 15 characters and padded back to 15, then 3
                    ' spaces follow, so the destination always starts 18 columns after the
                    ' transport name begins.
                    PStr = PStr & Replicate(" ", 36) & Strings.Left(.Item("transportname"), 15) & Replicate(" ", 15 - (Strings.Left(.Item("transportname"), 15).ToString.Length)) & Replicate(" ", 3) & .Item("destination") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & Replicate(" ", 40) & .Item("freight") & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    ' CountLine is set to 23 rather than counted from the lines above, and the
                    ' padding loop below measures from this value.
                    CountLine = 23 'set to current line
                    ItemQty = 0
                    OSPrnCmd = New SqlClient.SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cnn)
                    OSPrnRd = OSPrnCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With OSPrnRd
                        If .HasRows Then
                            slno = 1
                            Do While OSPrnRd.Read()
                                ' Each item line holds: serial padded to 3, name cut and padded to
                                ' 25, a colon, description cut to 8, quantity with 3 decimals,
                                ' price in CSGenDecNos format followed by the first three
                                ' characters of priceunit, and the amount right-aligned in 9
                                ' columns. For example, with comma grouping 1234.5 prints as
                                ' "1,234.50" (8 characters) and gets one leading space. The amount
                                ' here is read from the row, not computed.
                                PStr = PStr & Replicate(" ", 3) & Format(slno, 0) & Replicate(" ", 3 - (slno.ToString.Length)) & Strings.Left(OSPrnRd.Item("itemname"), 25) & Replicate(" ", 25 - (Strings.Left(OSPrnRd.Item("itemname"), 25)).ToString.Length) & ":" & Strings.Left(OSPrnRd.Item("description"), 8) & Replicate(" ", 8 - (OSPrnRd.Item("description").ToString.Length)) & Replicate(" ", 8 - (OSPrnRd.Item("qty").ToString.Length)) & FormatNumber(OSPrnRd.Item("qty"), 3) & Replicate(" ", 8 - (OSPrnRd.Item("price").ToString.Length)) & Format(OSPrnRd.Item("price"), CSGenDecNos) & Strings.Left(.Item("priceunit"), 3) & Replicate(" ", 9 - (FormatNumber(OSPrnRd.Item("amount"), 2).ToString.Length)) & FormatNumber(OSPrnRd.Item("amount"), 2) & vbCrLf
                                ' ItemQty is Decimal, so fractional quantities keep their fraction
                                ' in the total.
                                ItemQty = ItemQty + OSPrnRd.Item("qty")
                                slno = slno + 1
                                CountLine = CountLine + 1 'count line
                            Loop
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    CountLine = CountLine + 1 'for blank line
                    OSPrnCmd = New SqlClient.SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", cnn)
                    OSPrnRd = OSPrnCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With OSPrnRd
                        If .HasRows Then
                            Do While OSPrnRd.Read()
                                ' The ledger name is padded to 46 and the amount right-aligned in
                                ' 13, so amounts end at column 67 (8 + 46 + 13).
                                PStr = PStr & Replicate(" ", 8) & OSPrnRd.Item("ledgername") & Replicate(" ", 46 - (OSPrnRd.Item("ledgername").ToString.Length)) & Replicate(" ", 13 - (FormatNumber(OSPrnRd.Item("amount"), 2).ToString.Length)) & FormatNumber(OSPrnRd.Item("amount"), 2) & vbCrLf
                                CountLine = CountLine + 1 'count line
                            Loop
                        End If
                    End With
                    ' Pads until CountLine reaches 41. For example, 23 + 4 items + 1 blank + 2
                    ' charges = 30, so the loop adds 11 lines. Bills already past 40 get no
                    ' padding.
                    For LoopControl = CountLine To 40
                        PStr = PStr & vbCrLf
                        CountLine = CountLine + 1 'count line
                    Next

                    ' The total line puts the quantity after a 37-space indent plus padding, then
                    ' the bill amount right-aligned in 10 columns.
                    PStr = PStr & Replicate(" ", 37) & Replicate(" ", 8 - (ItemQty.ToString.Length)) & FormatNumber(ItemQty, 3) & Replicate(" ", 8) & Replicate(" ", 10 - (FormatNumber(.Item("billamount"), 2).ToString.Length)) & FormatNumber(.Item("billamount"), 2) & vbCrLf
                    PStr = PStr & vbCrLf
                    CountLine = CountLine + 1 'count line
                    ' The amount in words ends with ESC F, closing the ESC E opened on the
                    ' bill-number line.
                    PStr = PStr & Replicate(" ", 6) & UCase(AmtInWord(.Item("billamount"), True)) & Chr(27) & "F" & vbCrLf

                End If
            End With
            Me.TextBox2.Text = PStr
        End Using
    End Sub
    ''' <summary>
    ''' Counts the extra charge rows for the form's current SalesBillID field, not for a parameter.
    ''' </summary>
    Private Function GetSalesSubBillLine() As Integer
        ' COUNT(*) without GROUP BY yields one row even when no rows match, so the count is
        ' normally returned inside the Using block and the trailing 0 is only a fallback.
        Dim g As String
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim sCmd As SqlClient.SqlCommand
            sCmd = New SqlClient.SqlCommand("SELECT count(*)as RCount FROM salesbillsub WHERE salesbillid=" & SalesBillID, cnn)
            Dim sRd As SqlClient.SqlDataReader
            sRd = sCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    .Read()
                    Return .Item("rcount")
                End If
            End With

        End Using
        Return 0
    End Function
    ''' <summary>
    ''' Looks up the party's printname by partyid and returns an empty string when no party row
    ''' matches. Both bill layouts use it for the customer name line.
    ''' </summary>
    Private Function GetPrintName(ByVal ExCustomerID As Integer) As String
        Dim RetStr As String = ""
        Dim g As String
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim sCmd As SqlClient.SqlCommand
            sCmd = New SqlClient.SqlCommand("SELECT printname FROM partymast WHERE partyid=" & ExCustomerID, cnn)
            Dim sRd As SqlClient.SqlDataReader
            sRd = sCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    .Read()
                    RetStr = .Item("printname")
                End If
            End With

        End Using
        Return RetStr
    End Function
    ''' <summary>
    ''' Same lookup as GetPrintName but returns the tin column; the BRS layout prints it below the
    ''' address block.
    ''' </summary>
    Private Function GetPartyTIN(ByVal ExCustomerID As Integer) As String
        Dim RetStr As String = ""
        Dim g As String
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim sCmd As SqlClient.SqlCommand
            sCmd = New SqlClient.SqlCommand("SELECT tin FROM partymast WHERE partyid=" & ExCustomerID, cnn)
            Dim sRd As SqlClient.SqlDataReader
            sRd = sCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    .Read()
                    RetStr = .Item("tin")
                End If
            End With

        End Using
        Return RetStr
    End Function
    ''' <summary>
    ''' Same lookup pattern, returning the cst column, or an empty string when the party is absent.
    ''' </summary>
    Private Function GetPartyCST(ByVal ExCustomerID As Integer) As String
        Dim RetStr As String = ""
        Dim g As String
        g = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlClient.SqlConnection(g)
            cnn.Open()
            Dim sCmd As SqlClient.SqlCommand
            sCmd = New SqlClient.SqlCommand("SELECT cst FROM partymast WHERE partyid=" & ExCustomerID, cnn)
            Dim sRd As SqlClient.SqlDataReader
            sRd = sCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With sRd
                If .HasRows Then
                    .Read()
                    RetStr = .Item("cst")
                End If
            End With

        End Using
        Return RetStr
    End Function
    ''' <summary>
    ''' The rep list is reloaded on every focus, then the popup is opened so the user can pick
    ''' straight away.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        LoadSalesRepNames()
        Me.ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Enter or Tab moves focus to DateEdit6, giving a keyboard path through the form.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.DateEdit6.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected; exiting here keeps the previous SalesExID.
        If Me.ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList objects, and the chosen one's ItemData becomes the value stored in
        ' SalesExID.
        Dim lst As LedList = Me.ComboBoxEdit1.Properties.Items(Me.ComboBoxEdit1.SelectedIndex)

        SalesExID = lst.ItemData
    End Sub
End Class
