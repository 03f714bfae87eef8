' Builds a plain-text quotation or estimate for one sales bill and shows it in TextBox2, and
' provides the bill-number, count and print-name lookups and the event handlers this form uses.
' GenerateLordebexSalesBill reads the bill header first. It then reads the company contact row,
' the customer mobile, the item lines and the extra-charge rows, appending fixed-width lines to
' the shared PStr field as it goes. Every database helper opens its own connection from the
' MyConnectionString app setting and closes it when its Using block ends. The handlers reset the
' form, move focus between fields and fill the party lookup grid as the user types.
Imports System.Data.SqlClient

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    'Flag to set whether we opened cashbill form to view or adding
    'Flag to set sep or series cashbill numbering

    Private Sub GenerateLordebexSalesBill(ByVal ExSalesBillID As Integer)

        ' Both boxes and PStr are cleared first, so text from a previous bill never carries into
        ' this one; only TextBox2 is filled again at the end.
        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""
        Dim SalesSubBillLine As Int32
        Dim ConStr As String
        ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        SalesSubBillLine = 0

        Using MyTempConnection1 As New SqlClient.SqlConnection(ConStr)
            MyTempConnection1.Open()

            Dim myreadersales As SqlDataReader
            Dim sqlcmdsales As SqlCommand
            Dim sqlstrsales As String

            sqlstrsales = ""
            sqlstrsales = "SELECT * FROM SalesBillMain WHERE SalesBillID=@SalesBillID"
            sqlcmdsales = New SqlClient.SqlCommand(sqlstrsales, MyTempConnection1)
            sqlcmdsales.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            myreadersales = sqlcmdsales.ExecuteReader(CommandBehavior.CloseConnection)
            With myreadersales
                ' With no matching header row nothing is appended, and TextBox2 ends up empty.
                If .HasRows = True Then
                    .Read()
                    Dim sqlcmd2 As SqlClient.SqlCommand
                    sqlcmd2 = New SqlClient.SqlCommand("SELECT mobile, phone FROM compmast WHERE compid=@CompID", MyTempConnection1)
                    sqlcmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim MyReader42 As SqlClient.SqlDataReader
                    MyReader42 = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader42
                        If .HasRows = True Then
                            .Read()
                            ' The company mobile and phone lines are added only when a compmast
                            ' row exists for MyCompanyID; otherwise the text begins at the title
                            ' line.
                            PStr = PStr & Chr(27) & "E" & FT(3, ("MOBILE :" & MyReader42("mobile")), 50) & vbCrLf
                            PStr = PStr & FT(3, ("PHONE :" & MyReader42("phone")), 50) & vbCrLf
                            SalesSubBillLine += 1
                        End If
                    End With
                    PStr = PStr & FT(2, ("QUOTATION/ESTIMATION"), 50) & vbCrLf
                    PStr = PStr & vbCrLf
                    ' The enquiry number is the bill reference number with no decimals, for
                    ' example 1234.0 prints as 1,234 or 1234 depending on the default grouping
                    ' setting; the date here uses CSDateFormat, while the bill date below is fixed
                    ' to dd/MM/yyyy.
                    PStr = PStr & FT(1, "ENQUIRY NO :" & FormatNumber(.Item("salesbillrefno"), 0), 30) & FT(3, "DATE :" & Format(.Item("salesdate"), CSDateFormat), 20) & vbCrLf

                    PStr = PStr & Chr(15) & Replicate("-", 80) & vbCrLf

                    ' The customer name and place are upper-cased. They are padded by FT to 54
                    ' columns, so the bill number and date line up after them on each row.
                    PStr = PStr & "TO : " & (FT(1, UCase(.Item("customername")), 54)) & "Bill No    " & FormatNumber(.Item("salesbillrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & (FT(1, UCase(.Item("place")), 54)) & "Bill Date  " & Format(.Item("salesdate"), "dd/MM/yyyy") & vbCrLf


                    Dim sqlcmd3 As SqlClient.SqlCommand
                    ' The customer mobile comes from partymast matched on both the bill's
                    ' Customerid and the current company; no row means no mobile line.
                    sqlcmd3 = New SqlClient.SqlCommand("SELECT mobile FROM partymast WHERE partyid=@PartyID and compid=@CompID", MyTempConnection1)
                    sqlcmd3.Parameters.AddWithValue("@PartyID", myreadersales.Item("Customerid"))
                    sqlcmd3.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim MyReader3 As SqlClient.SqlDataReader
                    MyReader3 = sqlcmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader3
                        If .HasRows = True Then
                            .Read()
                            PStr = PStr & "     " & (FT(1, ("MOBILE :" & MyReader3("mobile")), 50)) & vbCrLf
                            SalesSubBillLine += 1
                        End If
                    End With

                    PStr = PStr & vbCrLf
                    SalesSubBillLine += 4
                    PStr = PStr & StrDup(80, "-") & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & vbCrLf
                    PStr = PStr & StrDup(80, "-") & vbCrLf
                    SalesSubBillLine += 3

                    Dim UnitWiseTotalQty As Decimal
                    UnitWiseTotalQty = 0
                    Dim NOItems As Int32
                    NOItems = 0
                    ' The inner join drops any detail line whose itemid has no itemmaster row, so
                    ' such lines are neither printed nor counted in the totals.
                    sqlcmd2 = New SqlClient.SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, " & _
                    "salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, " & _
                    "itemmaster.manufacturer, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, " & _
                    "salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid " & _
                    "WHERE salesbilldetail.salesbillid=@SalesBillID ORDER BY salesbilldetail.slno", MyTempConnection1)
                    sqlcmd2.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                    MyReader42 = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader42
                        If .HasRows = True Then
                            ' SlNo is a running counter starting at 1 in slno order, not the
                            ' stored slno value, so gaps in stored numbers do not show on the
                            ' print.
                            Dim SlNo As Integer
                            SlNo = 1
                            While .Read()
                                ' Only "Multiple" unit types print the quantity with the row's
                                ' decplace decimals, for example 2.5 with decplace 2 gives 2.50;
                                ' every other unit prints with no decimals. The column widths 4,
                                ' 2, 42, 7, 1, 4, 9 and 11 add up to 80, matching the 80-dash
                                ' rules.
                                If .Item("unittype") = "Multiple" Then
                                    PStr = PStr & FT(3, (SlNo), 4) & "  " & FT(1, (.Item("itemname") & " " & .Item("description")), 42) & FT(3, FormatNumber(.Item("qty"), .Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) & " " & FT(1, .Item("qtyunit"), 4) & FT(3, FormatNumber(.Item("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) & FT(3, FormatNumber(.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                                Else
                                    PStr = PStr & FT(3, (SlNo), 4) & "  " & FT(1, (.Item("itemname") & " " & .Item("description")), 42) & FT(3, FormatNumber(.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) & " " & FT(1, .Item("qtyunit"), 4) & FT(3, FormatNumber(.Item("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) & FT(3, FormatNumber(.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                                End If
                                ' The sum is kept as a Decimal, so fractional quantities add up
                                ' without rounding. For example, 1.5 and then 2.5 give 1.5 and
                                ' then 4.
                                UnitWiseTotalQty = UnitWiseTotalQty + .Item("qty")
                                SlNo = SlNo + 1
                                SalesSubBillLine += 1
                                ' NOItems counts printed item rows and is shown as "No of Items"
                                ' after the total.
                                NOItems += 1
                            End While
                        End If
                    End With
                    PStr = PStr & vbCrLf

                    PStr = PStr & vbCrLf

                    'FOR SALESBILLSUB
                    sqlcmd2 = New SqlClient.SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=@SalesBillID ORDER BY slno", MyTempConnection1)
                    sqlcmd2.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                    ' Each salesbillsub row, in slno order, becomes one ledger line with its
                    ' amount in the last 11 columns, aligned under the item Amount column (43 + 26
                    ' + 11 = 80).
                    MyReader42 = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyReader42
                        If .HasRows = True Then
                            While .Read()
                                PStr = PStr & FT(3, .Item("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                            End While
                        End If
                    End With

                    ' The With blocks for the inner readers have ended, so the leading dot again
                    ' refers to the sales bill header row. A zero round-off prints no line.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, ("ROUND OFF"), 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                    End If

                    PStr = PStr & StrDup(80, "-") & Chr(18) & vbCrLf
                    ' The quantity in the total line is the plain sum of all item quantities,
                    ' whatever their units, for example 2 kg and 3 nos give 5.
                    PStr = PStr & FT(3, (" TOTAL AMOUNT"), 25) & FT(3, UnitWiseTotalQty, 7) & FT(3, FormatNumber(.Item("billamount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 15) & vbCrLf
                    PStr = PStr & Chr(15) & "No of Items : " & NOItems & vbCrLf
                    Dim AmtInWordLen As Int32
                    ' The amount in words is upper-cased and split at 70 characters. For example,
                    ' 95 characters print as 70 on the "Rupees :" line and the last 25 on the next
                    ' line, indented under it.
                    AmtInWordLen = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & vbCrLf
                    If AmtInWordLen > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), AmtInWordLen - 70), 70) & vbCrLf
                    End If
                    PStr = PStr & StrDup(80, "-") & vbCrLf

                    ' The closing control characters are appended after the last rule, so they end
                    ' the text that TextBox2 receives.
                    PStr = PStr & Chr(18) & Chr(27) & "F" & vbCrLf
                End If
            End With
        End Using
        ' PStr is copied to TextBox2 only after the connection has been disposed.
        TextBox2.Text = PStr
    End Sub

    ''' <summary>
    ''' Returns the number of salesbillsub rows for the bill. The value stays 0 when no row is read,
    ''' since the local Integer starts at 0.
    ''' </summary>
    Private Function GetSalesSubBillLine() As Integer
        Dim ConStr As String
        ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyTempConnection1 As New SqlClient.SqlConnection(ConStr)
            MyTempConnection1.Open()

            Dim SalesSubBillLine As Integer
            Dim sqlcmd2 As SqlClient.SqlCommand
            Dim MyReader42 As SqlClient.SqlDataReader
            sqlcmd2 = New SqlClient.SqlCommand("SELECT count(*)as RCount FROM salesbillsub WHERE salesbillid=@SalesBillID", MyTempConnection1)
            ' Counts rows for the form's SalesBillID field, not for the bill passed to
            ' GenerateLordebexSalesBill.
            sqlcmd2.Parameters.AddWithValue("@SalesBillID", SalesBillID)
            MyReader42 = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader42
                If .HasRows = True Then
                    .Read()
                    ' COUNT(*) always returns one row.
                    SalesSubBillLine = MyReader42.Item("rcount")
                End If
            End With
            Return SalesSubBillLine
        End Using
    End Function

    ''' <summary>
    ''' Returns the party's printname, or an empty string when no partymast row matches the id.
    ''' </summary>
    Private Function GetPrintName(ByVal ExCustomerID As Integer) As String
        GetPrintName = ""
        Dim ConStr As String
        ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyTempConnection1 As New SqlClient.SqlConnection(ConStr)
            MyTempConnection1.Open()

            Dim sqlcmd2 As SqlClient.SqlCommand
            Dim MyReader42 As SqlClient.SqlDataReader
            sqlcmd2 = New SqlClient.SqlCommand("SELECT printname FROM partymast WHERE partyid=@PartyID", MyTempConnection1)
            sqlcmd2.Parameters.AddWithValue("@PartyID", ExCustomerID)
            MyReader42 = sqlcmd2.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader42
                If .HasRows = True Then
                    .Read()
                    GetPrintName = MyReader42.Item("printname")
                End If
            End With
        End Using

    End Function

    Private Sub CashBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LoadFrom is True the settings are not loaded again, and focus simply goes to
        ' TextEdit26.
        If LoadFrom = False Then
            LoadSettings()
        Else
            TextEdit26.Focus()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Each disposed control leaves the Controls collection, so disposing Controls(0)
        ' repeatedly empties it; the form is then rebuilt from InitializeComponent and
        ' LoadSettings as if newly opened.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ' The menu item reuses the toolbar button's click handler, so both paths run the same
        ' delete code.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ViewSalesBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSalesBillToolStripMenuItem.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' The form is disposed before FlushMemory is called, so the call runs after this form's
        ' resources are released.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns the highest reference number among non-other bills for this company and year, plus
    ''' one, for example 41 gives 42. When SeparateCashBillNo is True only cash bills are counted,
    ''' so cash bills get their own series; with no rows it starts at 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim ConStr As String
        ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyTempConnection1 As New SqlClient.SqlConnection(ConStr)
            MyTempConnection1.Open()

            Dim MyReader5 As SqlClient.SqlDataReader
            Dim sqlstr4 As String
            sqlstr4 = ""
            If SeparateCashBillNo = False Then
                sqlstr4 = "SELECT TOP 1 Salesbillrefno FROM Salesbillmain WHERE isotherbill='False' and CompID =@CompID and " & _
                                    " year=@Year ORDER BY Salesbillrefno DESC"
            Else
                sqlstr4 = "SELECT TOP 1 Salesbillrefno FROM Salesbillmain WHERE creditcash='Cash Bill' and isotherbill='False' and CompID =@CompID and " & _
                                    " year=@Year ORDER BY Salesbillrefno DESC"
            End If


            Dim cmd As New SqlCommand(sqlstr4, MyTempConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, so the parameter always has a value.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            MyReader5 = cmd.ExecuteReader()

            If MyReader5.HasRows = True Then
                MyReader5.Read()
                NextOrderNo = MyReader5.Item("Salesbillrefno") + 1
            Else
                NextOrderNo = 1
            End If
        End Using

    End Function

    ''' <summary>
    ''' Numbers "other" bills (isotherbill True) in their own series per company and year, separate
    ''' from NextOrderNo, and starts at 1 when none exist.
    ''' </summary>
    Private Function NextDummyBillNo() As Integer
        Dim ConStr As String
        ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyTempConnection1 As New SqlClient.SqlConnection(ConStr)
            MyTempConnection1.Open()

            Dim MyReader5 As SqlClient.SqlDataReader
            Dim sqlstr4 As String
            sqlstr4 = "SELECT TOP 1 Salesbillrefno FROM Salesbillmain WHERE isotherbill='True' and CompID =@CompID and " & _
                            " year=@Year ORDER BY Salesbillrefno DESC"
            Dim cmd As New SqlCommand(sqlstr4, MyTempConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            MyReader5 = cmd.ExecuteReader()

            If MyReader5.HasRows = True Then
                MyReader5.Read()
                NextDummyBillNo = MyReader5.Item("Salesbillrefno") + 1
            Else
                NextDummyBillNo = 1
            End If
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is collapsed, so the next keystroke
        ' does not replace the entire text.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        ' Enter or Tab moves focus to the party field. It also refreshes LabelControl25 with the
        ' sales total for the month of the chosen date.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' The lookup grid is shown before filling, so it stays visible even if a fill below fails
        ' and only shows a message.
        Me.PartyMastQueryDataGridView.Visible = True

        ' Customers are always listed. The second party type is Contractor when UseCustSupList is
        ' False and Supplier otherwise. A blank field lists every matching party, and any typed
        ' text switches to the name-filtered query.
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

End Class
