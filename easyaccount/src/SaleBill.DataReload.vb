' Reloads a saved sales bill into the SaleBill form. It reads one header row from Salesbillmain
' and copies it into the form's controls and state fields, then refills DataGridView1 with item
' lines from Salesbilldetail, DataGridView2 with add/less rows from Salesbillsub, and the in/out
' times from Salesbillextra. All queries share one connection built from the MyConnectionString
' app setting, and each is limited to GeneralSetting.MyCompanyID and CompSetModule.CurAcYear. The
' header must be read first because its SalesBillID and the reference number placed in TextEdit26
' are the keys for the child queries. DGVLoad and DataLoadDGV2 stay raised while the grids are
' being filled.
Imports System.Configuration

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region "Sub Sales Data"
    ''' <summary>
    ''' SalesNo is matched against a different column depending on CallFrom: 0 matches the bill
    ''' reference number, 1 the bill id and 2 the transaction reference number. Any other CallFrom
    ''' value leaves CmdString empty. VName further limits the match to one voucher name.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte, ByVal VName As String)
        Dim CmdStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlClient.SqlConnection(CmdStr)
            sqlConn.Open()
            Dim sqlDR As SqlClient.SqlDataReader
            Dim CmdString As String = ""
            ' When SeparateCashBillNo is set, the same three lookups also require creditcash =
            ' 'Credit Bill', so cash bills cannot be found this way. For example, CallFrom = 1
            ' with SalesNo = 57 searches on Salesbillid = 57.
            If SeparateCashBillNo = False Then
                If CallFrom = 0 Then
                    ' Concatenating the Boolean False produces the text False, so the condition
                    ' sent to the server reads isotherbill='False'.
                    CmdString = "SELECT * FROM Salesbillmain WHERE isotherbill='" & False & "' and salesvname=@vname and Salesbillrefno=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                ElseIf CallFrom = 1 Then
                    CmdString = "SELECT * FROM Salesbillmain WHERE isotherbill='" & False & "' and salesvname=@vname and Salesbillid=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                ElseIf CallFrom = 2 Then
                    CmdString = "SELECT * FROM Salesbillmain WHERE isotherbill='" & False & "' and salesvname=@vname and transrefno=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                End If
            Else
                If CallFrom = 0 Then
                    CmdString = "SELECT * FROM Salesbillmain WHERE creditcash='Credit Bill' and isotherbill='" & False & "' and salesvname=@vname and Salesbillrefno=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                ElseIf CallFrom = 1 Then
                    CmdString = "SELECT * FROM Salesbillmain WHERE creditcash='Credit Bill' and isotherbill='" & False & "' and salesvname=@vname and Salesbillid=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                ElseIf CallFrom = 2 Then
                    CmdString = "SELECT * FROM Salesbillmain WHERE creditcash='Credit Bill' and isotherbill='" & False & "' and salesvname=@vname and transrefno=" & SalesNo & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                End If
            End If

            Dim sqlCmd As New SqlClient.SqlCommand(CmdString, sqlConn)
            ' A Nothing voucher name or accounting year is sent as an empty string instead of
            ' Nothing.
            sqlCmd.Parameters.AddWithValue("@vname", If(VName, ""))
            sqlCmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            sqlDR = sqlCmd.ExecuteReader()
            ' If no header matches, the form is left as it was and only the focus change at the
            ' end runs. When rows are returned, only the first one is read.
            If sqlDR.HasRows = True Then
                sqlDR.Read()
                ' DGVLoad stays True for the whole reload and is reset only at the end of this
                ' branch.
                DGVLoad = True
                With sqlDR

                    TransID = .Item("transid")
                    ExTransRefNumber = .Item("transrefno")
                    SalesBillID = .Item("Salesbillid")
                    ' LoadSelDCs runs after TransID, ExTransRefNumber and SalesBillID have been
                    ' set but before the rest of the header is copied.
                    LoadSelDCs()
                    TextEdit26.Text = .Item("Salesbillrefno")
                    ExRefNo = .Item("salesbillrefno")
                    ' The reference number is locked against editing, and ExRefNo keeps the loaded
                    ' value separately from the text box.
                    TextEdit26.Enabled = False
                    DateEdit1.DateTime = .Item("Salesdate")
                    ' This uses the bill date just assigned to DateEdit1, so it has to come after
                    ' that line.
                    LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CompSetModule.CSGenDecNos)
                    CustomerID = .Item("CustomerID")
                    TextEdit2.Text = .Item("Customername")
                    '-----------------Party Shipping Address--------------
                    Dim sqlCmdP As New SqlClient.SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, sqlConn)
                    ' When a partymast row exists for CustomerID, its street, area, place and
                    ' pincode fill the address boxes, and DisType and PriceGrp are set from it.
                    ' Otherwise the address stored on the bill is used, and DisType and PriceGrp
                    ' keep their earlier values.
                    Dim sqlDRP As SqlClient.SqlDataReader = sqlCmdP.ExecuteReader(CommandBehavior.CloseConnection)
                    If sqlDRP.HasRows = True Then
                        sqlDRP.Read()
                        TextEdit3.Text = sqlDRP.Item("street")
                        TextEdit4.Text = sqlDRP.Item("area")
                        TextEdit5.Text = sqlDRP.Item("place")
                        TextEdit6.Text = sqlDRP.Item("pincode")
                        DisType = sqlDRP.Item("distype")
                        PriceGrp = sqlDRP.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    ' Cash bills show the balance of the bill's cash ledger, and all other bills
                    ' show the balance of the customer's ledger. The balance is taken as of the
                    ' bill date when ShowBalOnEntryDate is set, and as of CSToDate otherwise.
                    If .Item("creditcash") = "Cash Bill" Then
                        CashLedgerId = .Item("cashledgerid")
                        CashLedgerName = .Item("cashledgername")
                        If CompSetModule.ShowBalOnEntryDate = True Then
                            Dim MyBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, DateEdit1.DateTime, CompSetModule.CurAcYear)
                            ' Each pair overwrites LabelControl24, so the last pair the dictionary
                            ' enumerates is the one shown. The key is the amount and the value is
                            ' the text added after it, so an amount of 1500.5 with the value Dr
                            ' shows the formatted amount, a space and then Dr.
                            For Each kvp As KeyValuePair(Of Decimal, String) In MyBal
                                LabelControl24.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                            Next
                        Else
                            Dim MyBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In MyBal
                                LabelControl24.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                            Next
                        End If
                    Else
                        TextEdit2.Text = .Item("Customername")
                        LedgerID = .Item("ledgerid")
                        If CompSetModule.ShowBalOnEntryDate = True Then
                            Dim MyBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In MyBal
                                LabelControl24.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                            Next
                        Else
                            Dim MyBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In MyBal
                                LabelControl24.Text = Format(kvp.Key, CompSetModule.CSGenDecNos) & " " & kvp.Value
                            Next
                        End If
                    End If
                    ComboBoxEdit8.Text = .Item("Salesledger")
                    SalesLedgerID = .Item("Salesledgerid")
                    ComboBoxEdit11.Text = .Item("SalesVName")
                    ComboBoxEdit9.Text = .Item("creditcash")
                    ComboBoxEdit10.Text = .Item("billtype")
                    ComboBoxEdit19.Text = .Item("pricelistno")
                    ' The PO numbers are shown as text while their ids are kept in Tag. The DC
                    ' numbers below are stored the same way in CheckedComboBoxEdit2.
                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                    TextEdit11.Text = .Item("podate")
                    CheckedComboBoxEdit2.Text = .Item("dcnos")
                    CheckedComboBoxEdit2.Tag = .Item("dcnosid")
                    TextEdit13.Text = .Item("dcdate")
                    ' GetLabelAlign uses the label's current Left and Width to lay out the
                    ' subtotal. The same text is aligned again with fixed values once the grids
                    ' are loaded.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit17.Text = Format(.Item("roff"), CompSetModule.CSGenDecNos)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receiptno")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    IsPaid = .Item("ispaymentrecd")
                    ComboBoxEdit12.Text = .Item("agent")
                    AgentLedgerID = .Item("agentid")
                    ComboBoxEdit1.Text = .Item("salesmanname")
                    SalesExID = .Item("salesmanempid")
                    TextEdit15.Text = Format(.Item("agentper"), CompSetModule.CSGenDecNos)
                    TextEdit16.Text = Format(.Item("agentamt"), CompSetModule.CSGenDecNos)
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ComboBoxEdit17.Text = .Item("agentcomledger")
                    BankID = .Item("bankid")
                    ComboBoxEdit18.Text = .Item("bankname")
                    ExJournalNumber = .Item("journalno")
                    ' The pcompname, pstreet, parea and pplace columns may be NULL, and a NULL
                    ' value is shown as an empty string.
                    If Not IsDBNull(.Item("pcompname")) Then
                        ComboBoxEdit13.Text = .Item("pcompname")
                    Else
                        ComboBoxEdit13.Text = ""
                    End If
                    If Not IsDBNull(.Item("pstreet")) = True Then
                        ComboBoxEdit14.Text = .Item("pstreet")
                    Else
                        ComboBoxEdit14.Text = ""
                    End If
                    If Not IsDBNull(.Item("parea")) = True Then
                        ComboBoxEdit15.Text = .Item("parea")
                    Else
                        ComboBoxEdit15.Text = ""
                    End If
                    If Not IsDBNull(.Item("pplace")) = True Then
                        ComboBoxEdit16.Text = .Item("pplace")
                    Else
                        ComboBoxEdit16.Text = ""
                    End If

                    ' The panel is only ever shown here and is never hidden, so for other bill
                    ' types it keeps whatever visibility it already had.
                    If ComboBoxEdit10.Text = "Direct Bill" Then
                        PanelManPODC.Visible = True
                    End If

                    TextEdit10.Text = .Item("manpo")
                    TextEdit27.Text = .Item("mandc")
                    TextEdit28.Text = .Item("remarks")
                    ' The iscancelled value is compared with the text True. Timer3 runs for
                    ' cancelled bills and is stopped for all others.
                    If .Item("iscancelled") = "True" Then
                        Timer3.Enabled = True
                    Else
                        Timer3.Enabled = False
                    End If
                    ' The due date is first formatted with CSDateFormat and then converted back to
                    ' a date for DateEdit6.
                    DateEdit6.DateTime = Format(.Item("duedate"), CompSetModule.CSDateFormat)
                    TextEdit12.Text = .Item("destination")
                    TextEdit31.Text = .Item("lrdate")
                    ' Charge is always shown with two decimals and weight with three, independent
                    ' of CSGenDecNos.
                    TextEdit32.Text = FormatNumber(.Item("charge"), 2)
                    TextEdit33.Text = FormatNumber(.Item("weight"), 3)

                End With

                ' The old lines are cleared and the columns are set up by LoadSalesGridColsType
                ' before any line is added.
                DataGridView1.Rows.Clear()
                LoadSalesGridColsType()

                Dim i1 As Integer = 0
                ' Detail lines are found by both the header's bill id and the reference number now
                ' in TextEdit26. They are ordered by slno so the grid follows the saved line
                ' order.
                Dim CmdString1 As String = "SELECT * FROM Salesbilldetail WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=@refno and CompID =" & GeneralSetting.MyCompanyID & " and year=@year order by slno"
                Dim sqlCmd1 As New SqlClient.SqlCommand(CmdString1, sqlConn)
                sqlCmd1.Parameters.AddWithValue("@refno", If(TextEdit26.Text, ""))
                sqlCmd1.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                sqlDR = sqlCmd1.ExecuteReader()
                If sqlDR.HasRows = True Then
                    With DataGridView1
                        While sqlDR.Read
                            .Rows.Add()
                            ' The serial number is the grid's row count taken right after the row
                            ' is added, while i1 tracks the index of the row being filled.
                            .Item("slnocol", i1).Value = .RowCount
                            .Item("itemcodecol", i1).Value = sqlDR.Item("itemcode")
                            .Item("itemnamecol", i1).Value = sqlDR.Item("itemname")
                            ' Quantities entered in the item's main unit use that item's decplace
                            ' digits, and quantities in any other unit are shown as whole numbers.
                            ' For example, qty 2.25 with decplace 2 in the main unit shows 2.25,
                            ' while qty 4 in another unit shows 4. Free quantity below follows the
                            ' same rule.
                            If sqlDR.Item("qtyunit") = sqlDR.Item("mainunit") Then
                                .Item("qtycol", i1).Value = FormatNumber(sqlDR.Item("qty"), sqlDR.Item("decplace"))
                            Else
                                .Item("qtycol", i1).Value = FormatNumber(sqlDR.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i1).Value = sqlDR.Item("qtyunit")
                            If sqlDR.Item("qtyunit") = sqlDR.Item("mainunit") Then
                                .Item("freecol", i1).Value = FormatNumber(sqlDR.Item("free"), sqlDR.Item("decplace"))
                            Else
                                .Item("freecol", i1).Value = FormatNumber(sqlDR.Item("free"), 0)
                            End If
                            .Item("pricecol", i1).Value = Format(sqlDR.Item("price"), CompSetModule.CSGenDecNos)
                            .Item("priceunitcol", i1).Value = sqlDR.Item("priceunit")
                            .Item("discol", i1).Value = Format(sqlDR.Item("dis"), CompSetModule.CSGenDecNos)
                            .Item("schemediscol", i1).Value = Format(sqlDR.Item("sdis"), CompSetModule.CSGenDecNos)
                            .Item("amountcol", i1).Value = Format(sqlDR.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("itemidcol", i1).Value = sqlDR.Item("itemid")
                            .Item("mainunitcol", i1).Value = sqlDR.Item("mainunit")
                            .Item("innerunitcol", i1).Value = sqlDR.Item("innerunit")
                            .Item("unittypecol", i1).Value = sqlDR.Item("unittype")
                            .Item("decplacecol", i1).Value = sqlDR.Item("decplace")
                            .Item("unitnoscol", i1).Value = sqlDR.Item("unitnos")
                            .Item("Salespercol", i1).Value = sqlDR.Item("Salesper")
                            .Item("vatpercol", i1).Value = sqlDR.Item("vatper")
                            .Item("dutytypecol", i1).Value = sqlDR.Item("dutytype")
                            .Item("descriptioncol", i1).Value = sqlDR.Item("description")
                            .Item("purpricecol", i1).Value = sqlDR.Item("purprice")
                            .Item("salesordidcol", i1).Value = sqlDR.Item("salesordid")
                            .Item("godnamecol", i1).Value = sqlDR.Item("godname")
                            .Item("godidcol", i1).Value = sqlDR.Item("godid")
                            ' olditemidcol stores a second copy of the item id as it was loaded,
                            ' next to the editable itemidcol.
                            .Item("olditemidcol", i1).Value = sqlDR.Item("itemid")
                            .Item("subunitcol", i1).Value = sqlDR.Item("subunit")
                            i1 = i1 + 1
                        End While
                        ' Clearing CurrentCell after filling leaves no cell selected in the grid.
                        .CurrentCell = Nothing
                    End With
                End If

                i1 = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 is raised before DataGridView2 is filled and lowered afterward,
                ' whether or not any add/less rows exist.
                DataLoadDGV2 = True
                Dim CmdStrAddlessSub As String = "SELECT * FROM Salesbillsub WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=@refno and CompID =" & GeneralSetting.MyCompanyID & " and year=@year order by slno"
                Dim sqlCmdAddlessSub As New SqlClient.SqlCommand(CmdStrAddlessSub, sqlConn)
                sqlCmdAddlessSub.Parameters.AddWithValue("@refno", If(TextEdit26.Text, ""))
                sqlCmdAddlessSub.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                Dim sqlDRAddlessSub As SqlClient.SqlDataReader
                sqlDRAddlessSub = sqlCmdAddlessSub.ExecuteReader()
                If sqlDRAddlessSub.HasRows = True Then
                    With DataGridView2
                        While sqlDRAddlessSub.Read
                            .Rows.Add()
                            .Item("addlesscol", i1).Value = sqlDRAddlessSub.Item("addless")
                            .Item("detailscol", i1).Value = sqlDRAddlessSub.Item("ledgername")
                            ' The cell's display format comes from GridMask(2) and is set before
                            ' the formatted amount is stored.
                            .Item("amountcol1", i1).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", i1).Value = Format(sqlDRAddlessSub.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("ledgeridcol1", i1).Value = sqlDRAddlessSub.Item("ledgerid")
                            .Item("taxtypecol", i1).Value = sqlDRAddlessSub.Item("taxtype")
                            .Item("taxpercol", i1).Value = sqlDRAddlessSub.Item("taxper")
                            ' Each row's amount cell is made current as it is filled, and the
                            ' selection is cleared once the loop ends.
                            DataGridView2.CurrentCell = .Item("amountcol1", i1)
                            i1 = i1 + 1
                        End While
                        .CurrentCell = Nothing
                    End With
                End If
                DataLoadDGV2 = False


                ' This query passes the reference number as Val of the text box, so a non-numeric
                ' value becomes 0.
                Dim CmdStr1 As String = "SELECT * FROM Salesbillextra WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & GeneralSetting.MyCompanyID & " and year=@year"
                Dim sqlCmd2 As New SqlClient.SqlCommand(CmdStr1, sqlConn)
                sqlCmd2.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                Dim sqlDR2 As SqlClient.SqlDataReader
                sqlDR2 = sqlCmd2.ExecuteReader()
                If sqlDR2.HasRows = True Then
                    With DataGridView2
                        ' If several extra rows match, the in and out times from the last row read
                        ' remain in the date boxes.
                        While sqlDR2.Read()
                            DateEdit2.DateTime = sqlDR2.Item("intime")
                            DateEdit3.DateTime = sqlDR2.Item("outtime")
                        End While
                        .CurrentCell = Nothing
                    End With
                End If
                ' The subtotal label is aligned again using a fixed left of 852 and width of 36.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' Once loading finishes, Timer1 is stopped, the status label is hidden and DGVLoad
                ' is cleared.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVLoad = False
            End If
        End Using
        ' Focus moves to the bill date whether or not a bill was found.
        Me.DateEdit1.Focus()
    End Function
#End Region

End Class
