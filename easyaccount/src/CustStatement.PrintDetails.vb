' Handles the print button of the customer statement form. After a rights check, it either builds
' a plain-text pending-bills statement for the customers in CheckedListBoxControl1 or, in grid
' mode, calls PrintLedgerBook. In text mode, each customer gets a header, then one fixed-column
' row per unpaid credit bill read from SalesBillMain, then an optional item list per bill from
' SalesBillDetail, then the ledger balance from CurBalance.CurLedBalance, then a form feed.
' RadioGroup3 decides whether every listed customer or only the checked ones are included. The
' finished text goes to TextBox2 and to LBText.txt in the temp folder, and the code reads shared
' values such as MyCompanyID, CSDateFormat, CSGenDecNos, CSToDate and CurAcYear without setting
' them.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports easyaccount.CurBalance
Imports System.Math

Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The permission is checked against this form's Name with the "RPrint" right, so nothing
        ' is hidden or built for a user without it.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' The pending-bills grid is swapped for GroupControl3, which is moved to the form's
        ' top-left corner before the report is built.
        DGVPendBills.Visible = False
        GroupControl3.Visible = True
        GroupControl3.Location = New Drawing.Point(0, 0)

        ' AccLines collects the entire report for all customers as one string, and it is only
        ' shown and saved once every customer has been added.
        Dim AccLines As String = ""
        ' Index 0 of RadioGroup4 builds the text report; any other index takes the grid branch at
        ' the end.
        If RadioGroup4.SelectedIndex = 0 Then      'Text Format
            If RadioGroup3.SelectedIndex = 0 Then   'same page
                ' This loop runs over every item in the list, whether checked or not, using each
                ' item's Description as the name and its Value as the ledger ID.
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    AccLines = AccLines & TableDosHeader()
                    ' The customer line is the item's Description passed through
                    ' GetCustomerPlacePrint together with the ledger ID taken from the item's
                    ' Value.
                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & "To M/s." & GetCustomerPlacePrint(CheckedListBoxControl1.Items(i).Description, CInt(CheckedListBoxControl1.Items(i).Value)) & vbCrLf
                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & "PENDING BILLS DETAILS" & vbCrLf
                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf
                    ' These column titles must stay aligned with the row widths passed to FT
                    ' below: 8, 11, 15, 15, 15 and 11 characters after the five-space indent.
                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & "BILL NO BILL DATE         BILL AMT       RECD AMT        BAL AMT   DUE DAYS" & vbCrLf
                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf

                    Dim tmpConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    ' A new connection is opened for each customer, and the Using block disposes
                    ' it once that customer's bills are read.
                    Using tmpConn As New SqlConnection(tmpConString)
                        tmpConn.Open()
                        ' The query selects only unpaid ('False' IsPaymentRecd) credit bills that
                        ' are not marked as other bills, for the current company and this ledger,
                        ' in date order and then by reference number.
                        Dim sqlcmd As SqlCommand = New SqlCommand("SELECT SalesBillRefNo, SalesDate, BillAmount, BillReturnAmt, SalesBillID, IsPartAmt, PartAmt FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and CompID = @CompID  AND IsPaymentRecd = 'False' AND LedgerID = @LedgerID ORDER BY Salesdate, salesbillrefno", tmpConn)
                        sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        sqlcmd.Parameters.AddWithValue("@LedgerID", CInt(CheckedListBoxControl1.Items(i).Value))
                        ' CloseConnection ties the connection's lifetime to this reader as well as
                        ' to the Using block.
                        Dim rdr As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                        With rdr
                            ' If the customer has no unpaid bills, no rows are written and the
                            ' closing rule is skipped, but the header and the balance are still
                            ' printed.
                            If .HasRows Then
                                While .Read
                                    AccLines = AccLines & CurBalance.Replicate(" ", 5)

                                    ' Each column has a branch that pads with blanks when the
                                    ' field trims to an empty string, so that the following
                                    ' columns keep their positions.
                                    If Trim(rdr("salesbillrefno")) <> "" Then
                                        AccLines = AccLines & FT(1, Trim(rdr("salesbillrefno")), 8)
                                    Else
                                        AccLines = AccLines & FT(8)
                                    End If

                                    If Trim(rdr("salesdate")) <> "" Then
                                        AccLines = AccLines & FT(1, Format(rdr("salesdate"), CSDateFormat), 11)
                                    Else
                                        AccLines = AccLines & FT(11)
                                    End If

                                    If Trim(rdr("billamount")) <> "" Then
                                        AccLines = AccLines & FT(3, Format(rdr("billamount"), CSGenDecNos), 15)
                                    Else
                                        AccLines = AccLines & FT(15)
                                    End If

                                    ' PartAmt is printed under the RECD AMT heading, which makes
                                    ' it the amount already received against the bill.
                                    If Trim(rdr("partamt")) <> "" Then
                                        AccLines = AccLines & FT(3, Format(rdr("partamt"), CSGenDecNos), 15)
                                    Else
                                        AccLines = AccLines & FT(15)
                                    End If

                                    ' The balance is the bill amount minus the part amount. For
                                    ' example, 1500 - 400 = 1100 is printed, while a fully
                                    ' received bill gives 0 and leaves the column blank.
                                    If CDec(rdr("billamount") - rdr("partamt")) > 0 Then
                                        AccLines = AccLines & FT(3, Format((rdr("billamount") - rdr("partamt")), CSGenDecNos), 15)
                                    Else
                                        AccLines = AccLines & FT(15)
                                    End If

                                    ' The age is the absolute day difference between today and the
                                    ' sale date. A sale made 10 days ago gives DateDiff = -10,
                                    ' which prints as "10 Days", and a sale dated today gives 0,
                                    ' which leaves the column blank.
                                    If System.Math.Abs(DateDiff(DateInterval.Day, Today(), rdr("salesdate"))) > 0 Then
                                        AccLines = AccLines & FT(3, System.Math.Abs(DateDiff(DateInterval.Day, Today(), rdr("salesdate"))) & " Days", 11)
                                    Else
                                        AccLines = AccLines & FT(11)
                                    End If

                                    AccLines = AccLines & vbCrLf

                                    ' When CheckEdit1 is ticked, the bill's item lines are fetched
                                    ' by its SalesBillID and listed in slno order directly under
                                    ' its row.
                                    If CheckEdit1.Checked = True Then
                                        Dim sqlcmd2 As SqlCommand = New SqlCommand("SELECT * FROM SalesBillDetail WHERE salesbillid=@salesbillid ORDER BY slno", tmpConn)
                                        sqlcmd2.Parameters.AddWithValue("@salesbillid", rdr("salesbillid"))
                                        Dim rdr2 As SqlDataReader = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                        If rdr2.HasRows Then
                                            ' The item block is wrapped in asterisk rules, with
                                            ' control character Chr(15) before it and Chr(18)
                                            ' after it. Both are written only if the bill has
                                            ' detail rows.
                                            AccLines = AccLines & Chr(15) & "****************************************************" & vbCrLf
                                            While rdr2.Read
                                                AccLines = AccLines & FT(1, rdr2("itemname"), 25)
                                                ' Quantity is formatted with no decimals, and price
                                                ' and amount with two decimals, in columns of 8, 8
                                                ' and 12 after a 25-character item name.
                                                AccLines = AccLines & FT(3, FormatNumber(rdr2("qty"), 0), 8)
                                                AccLines = AccLines & FT(3, FormatNumber(rdr2("price"), 2), 8)
                                                AccLines = AccLines & FT(3, FormatNumber(rdr2("amount"), 2), 12)
                                                AccLines = AccLines & vbCrLf
                                            End While
                                            AccLines = AccLines & "****************************************************" & Chr(18) & vbCrLf
                                        End If
                                    End If

                                End While
                                ' A closing rule and a blank line are written after the last bill
                                ' row of the customer.
                                AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf & vbCrLf
                            End If
                        End With
                    End Using

                    ' CurLedBalance is called for this ledger with CSToDate and CurAcYear. Each
                    ' returned pair is printed as the formatted decimal key followed by its string
                    ' value.
                    Dim mCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(CheckedListBoxControl1.Items(i).Value), CSToDate, CurAcYear)
                    For Each PK As KeyValuePair(Of Decimal, String) In mCurBal
                        ' Each balance line is wrapped between Chr(14) and Chr(18), the same
                        ' Chr(18) that ends the item block.
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & Chr(14) & "CURRENT BALANCE : " & Format(PK.Key, CSGenDecNos) & " " & PK.Value & Chr(18) & vbCrLf & vbCrLf
                    Next
                    ' Chr(12) is a form feed, so each customer's section ends by moving to a new
                    ' page.
                    AccLines = AccLines & vbCrLf & Chr(12)
                Next
            ElseIf RadioGroup3.SelectedIndex = 1 Then   '1 per page
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    ' Only checked customers are included here. Each one gets the same header,
                    ' bill rows, optional items, balance and form feed as in the branch above.
                    If CheckedListBoxControl1.Items(i).CheckState = CheckState.Checked Then
                        AccLines = AccLines & TableDosHeader()
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & "To M/s." & GetCustomerPlacePrint(CheckedListBoxControl1.Items(i).Description, CInt(CheckedListBoxControl1.Items(i).Value)) & vbCrLf
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & "PENDING BILLS DETAILS" & vbCrLf
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & "BILL NO BILL DATE         BILL AMT       RECD AMT        BAL AMT   DUE DAYS" & vbCrLf
                        AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf

                        Dim tmpConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using tmpConn As New SqlConnection(tmpConString)
                            tmpConn.Open()
                            ' The query and parameters are the same as in the other branch, so
                            ' both must be changed together to keep the two modes consistent.
                            Dim sqlcmd As SqlCommand = New SqlCommand("SELECT SalesBillRefNo, SalesDate, BillAmount, BillReturnAmt, SalesBillID, IsPartAmt, PartAmt FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and CompID = @CompID  AND IsPaymentRecd = 'False' AND LedgerID = @LedgerID ORDER BY Salesdate, salesbillrefno", tmpConn)
                            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            sqlcmd.Parameters.AddWithValue("@LedgerID", CInt(CheckedListBoxControl1.Items(i).Value))
                            Dim rdr As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                            With rdr
                                If .HasRows Then
                                    While .Read
                                        AccLines = AccLines & CurBalance.Replicate(" ", 5)

                                        If Trim(rdr("salesbillrefno")) <> "" Then
                                            AccLines = AccLines & FT(1, Trim(rdr("salesbillrefno")), 8)
                                        Else
                                            AccLines = AccLines & FT(8)
                                        End If

                                        If Trim(rdr("salesdate")) <> "" Then
                                            AccLines = AccLines & FT(1, Format(rdr("salesdate"), CSDateFormat), 11)
                                        Else
                                            AccLines = AccLines & FT(11)
                                        End If

                                        If Trim(rdr("billamount")) <> "" Then
                                            AccLines = AccLines & FT(3, Format(rdr("billamount"), CSGenDecNos), 15)
                                        Else
                                            AccLines = AccLines & FT(15)
                                        End If

                                        If Trim(rdr("partamt")) <> "" Then
                                            AccLines = AccLines & FT(3, Format(rdr("partamt"), CSGenDecNos), 15)
                                        Else
                                            AccLines = AccLines & FT(15)
                                        End If

                                        ' The balance and age rules match the other branch: bill
                                        ' amount minus part amount when positive, and absolute
                                        ' days since the sale when non-zero.
                                        If CDec(rdr("billamount") - rdr("partamt")) > 0 Then
                                            AccLines = AccLines & FT(3, Format((rdr("billamount") - rdr("partamt")), CSGenDecNos), 15)
                                        Else
                                            AccLines = AccLines & FT(15)
                                        End If

                                        If System.Math.Abs(DateDiff(DateInterval.Day, Today(), rdr("salesdate"))) > 0 Then
                                            AccLines = AccLines & FT(3, System.Math.Abs(DateDiff(DateInterval.Day, Today(), rdr("salesdate"))) & " Days", 11)
                                        Else
                                            AccLines = AccLines & FT(11)
                                        End If

                                        AccLines = AccLines & vbCrLf

                                        If CheckEdit1.Checked = True Then
                                            Dim sqlcmd2 As SqlCommand = New SqlCommand("SELECT * FROM SalesBillDetail WHERE salesbillid=@salesbillid ORDER BY slno", tmpConn)
                                            sqlcmd2.Parameters.AddWithValue("@salesbillid", rdr("salesbillid"))
                                            ' This reader runs on tmpConn while the bill reader
                                            ' from that connection is still being read.
                                            Dim rdr2 As SqlDataReader = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                            If rdr2.HasRows Then
                                                AccLines = AccLines & Chr(15) & "****************************************************" & vbCrLf
                                                While rdr2.Read
                                                    AccLines = AccLines & FT(1, rdr2("itemname"), 25)
                                                    AccLines = AccLines & FT(3, FormatNumber(rdr2("qty"), 0), 8)
                                                    AccLines = AccLines & FT(3, FormatNumber(rdr2("price"), 2), 8)
                                                    AccLines = AccLines & FT(3, FormatNumber(rdr2("amount"), 2), 12)
                                                    AccLines = AccLines & vbCrLf
                                                End While
                                                AccLines = AccLines & "****************************************************" & Chr(18) & vbCrLf
                                            End If
                                        End If

                                    End While
                                    AccLines = AccLines & CurBalance.Replicate(" ", 5) & CurBalance.Replicate("-", 75) & vbCrLf & vbCrLf
                                End If
                            End With
                        End Using

                        ' The balance is taken as of CSToDate in CurAcYear, the same as for the
                        ' same-page layout.
                        Dim mCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(CheckedListBoxControl1.Items(i).Value), CSToDate, CurAcYear)
                        For Each PK As KeyValuePair(Of Decimal, String) In mCurBal
                            AccLines = AccLines & CurBalance.Replicate(" ", 5) & Chr(14) & "CURRENT BALANCE : " & Format(PK.Key, CSGenDecNos) & " " & PK.Value & Chr(18) & vbCrLf & vbCrLf
                        Next

                        ' The form feed is emitted after each checked customer, as in the other
                        ' branch.
                        AccLines = AccLines & vbCrLf & Chr(12)
                    End If
                Next
            End If
            ' The text is placed in TextBox2 first, and the file is then written from
            ' TextBox2.Text rather than from AccLines.
            TextBox2.Text = AccLines
            ' The StreamWriter is created with only a path, so any existing LBText.txt in the temp
            ' folder is overwritten, and WriteLine adds a final line break.
            Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            objWriter.WriteLine(TextBox2.Text)
            objWriter.Close()

        Else                                        'GridView Format
            With DGVPendBills
                ' In grid mode the layout built above is not used: index 1 of RadioGroup1 sends
                ' the output to PrintLedgerBook instead.
                If RadioGroup1.SelectedIndex = 1 Then   'Print

                    PrintLedgerBook()

                ElseIf RadioGroup1.SelectedIndex = 4 Then  'Export

                End If
            End With
        End If
    End Sub

End Class
