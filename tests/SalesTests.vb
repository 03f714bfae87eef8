Imports easyaccount

''' <summary>Sale bills, retail bills and the rest of sales (issues 10 and 11), each opened from Main.</summary>
Public Class SalesTests

    ''' <summary>The ledgers the bills post to, each made once as Ledger Master makes it.</summary>
    Friend Shared Sub Accounts()
        For Each A In {"Sales Account|Sales Account", "Purchase Account|Purchase Account", "Sales Return|Sales Return", "Purchase Return|Purchase Return", "Cash|Cash on Hand"}
            Dim P = A.Split("|"c)
            If Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername=@p0 and compid=@p1", P(0), GeneralSetting.MyCompanyID) = 0 Then VoucherTests.Ledger(P(0), P(1))
        Next
    End Sub

    ''' <summary>A customer or supplier with the party row Ledger Master saves beside its ledger.</summary>
    Friend Shared Sub Party(ByVal Name As String, ByVal Type As String)
        Dim LedgerID = VoucherTests.Ledger(Name, If(Type = "Customer", "Sundry Debtors", "Sundry Creditors"))
        Session.Scalar("INSERT INTO partymast (type, name, partyno, street, area, place, pincode, phone, mobile, fax, email, web, tin, cst, crlimit, active, compid, ledgerid, pricegroup, pan, line, transport, discount, printname, address3, duedays, pricetype, distype) VALUES (@p0, @p1, '', '2 North St', 'Anna Nagar', 'Chennai', '600040', '', '', '', '', '', '', '', 0, 'True', @p2, @p3, '', '', '', '', 0, '', '', 0, '', 'LESS')",
                       Type, Name, GeneralSetting.MyCompanyID, LedgerID)
    End Sub

    ''' <summary>An item in single units with its rates, as Item Master saves it.</summary>
    Friend Shared Sub Item(ByVal Code As String, ByVal Name As String, ByVal Rate As Decimal)
        Session.Scalar("INSERT INTO itemmaster (itemname, itemcode, itemno, description, unit, purchaserate, salesrate, purper, salesper, mrpper, commoditycode, stock, stockvalue, puralertqty, manufacturer, mrp, damageqty, active, commissionsale, compid, mainunit, innerunit, unitnos, decimal, unittype, dutytype, vatper, year, isexcisestock, curstock, curstockval, iskit, isupdate, curdamagestock, curdamageval, compname, disper, isserviceitem, localname) VALUES (@p0, @p1, '', '', 'Nos', @p2, @p2, 'Nos', 'Nos', 'Nos', '', 0, 0, 0, '', @p2, 0, 'True', 'False', @p3, 'Nos', 'Nos', 1, 0, 'Single', 'VAT', 0, @p4, 'False', 100, 0, 'False', 'True', 0, 0, '', 0, 'False', '')",
                       Name, Code, Rate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
        Session.Scalar("INSERT INTO itemmasteryear (itemid, year, opstock, opdamagestock, compid) SELECT itemid, @p0, 100, 0, compid FROM itemmaster WHERE itemname=@p1", CompSetModule.CurAcYear, Name)
    End Sub

    ''' <summary>A control of a form by its name.</summary>
    Private Shared Function Member(ByVal Owner As Object, ByVal Name As String) As Object
        Return Owner.GetType().GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(Owner)
    End Function

    Private Shared Function Posted(ByVal Ledger As String, ByVal Column As String) As Decimal
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(" & Column & "), 0) FROM transdata WHERE ledgername=@p0", Ledger))
    End Function

    <Fact>
    Public Sub CustomerQuotationSavesAQuotationOfItsItems()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerQuotationToolStripMenuItem, Sub()
                                                                                            Accounts() : Party("Quote Buyer", "Customer") : Item("Q01", "Quoted Pen", 10)
                                                                                        End Sub)
                   Dim F = Session.Forms.SalesQuote
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Quote Buyer", "TextEdit19=Quoted Pen", "TextEdit20=5", "TextEdit22=12", "TextEdit19=")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderEstimateSavesAnOrderAndRefusesAnEmptyCustomer()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderEstimateToolStripMenuItem, Sub()
                                                                                        Accounts() : Party("Order Buyer", "Customer") : Item("E01", "Eraser", 5)
                                                                                    End Sub)
                   Dim F = Session.Forms.SalesOrder
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=", "TextEdit2=Order Buyer", "TextEdit19=Eraser", "TextEdit20=4", "TextEdit22=5", "TextEdit19=")
                   Assert.Contains("Please Select CUSTOMER NAME..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(20D, CDec(Session.Scalar("SELECT salesorderamount FROM salesordermain WHERE customername='Order Buyer'")))
                   Assert.Equal(4D, CDec(Session.Scalar("SELECT qty FROM salesorderdetail WHERE itemname='Eraser'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryChallanSavesADirectChallanAndRefusesAnEmptyChallanNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DeliveryChallanToolStripMenuItem, Sub()
                                                                                          Accounts() : Party("DC Buyer", "Customer") : Item("D01", "Duster", 8)
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of SalesDC)()
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Buyer", "TextEdit7=", "TextEdit7=SDC-1", "ComboBoxEdit6=Direct DC", "TextEdit19=Duster", "TextEdit20=6", "TextEdit22=8", "TextEdit19=")
                   Assert.Contains("Please Type Sales DELIVERY CHALLAN NO..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal("DC Buyer", Session.Scalar("SELECT customername FROM salesdcmain WHERE dcno='SDC-1'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptTakesABillwisePaymentIntoCash()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Party("Paying Buyer", "Customer")
                                                                            Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, partamt, ispaymentrecd, isotherbill, iscancelled, compid, year, salesmanname, salesmanempid) SELECT 901, @p0, partyid, ledgerid, name, 'Credit Bill', 500, 0, 'False', 'False', 'False', compid, @p1, '', 0 FROM partymast WHERE name='Paying Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Paying Buyer", "TextEdit7=500", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(500D, CDec(Session.Scalar("SELECT receiptamt FROM custreceipt WHERE customername='Paying Buyer'")))
                   Assert.Equal(500D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE ledgername='Paying Buyer' and vouchertype='Receipt'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerListShowsACustomersBalance()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerListToolStripMenuItem, Sub()
                                                                                       Party("Listed Buyer", "Customer")
                                                                                       Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, vouchertype, vouchername, refno, isselected, partamt) SELECT 902, @p0, 'Dr', ledgername, 75, 0, ledgerid, compid, 'False', @p1, 0, 'Sales', 'Sales', '902', 'False', 0 FROM ledgermast WHERE ledgername='Listed Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                                   End Sub)
                   Dim G = Session.Forms.CustomerList.DataGridView1
                   Assert.Equal(Format(75D, CompSetModule.CSGenDecNos) & " Dr", G.Item("CurBalanceCol", Picks.RowOf(G, "CustomerNameCol", "Listed Buyer")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderwiseSalesListsTheBillsMadeAgainstOrders()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderwiseSalesToolStripMenuItem, Sub()
                                                                                         Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, ponos, podate, compid, year) VALUES (903, @p0, 'Ordering Buyer', 250, '7', '01/04/2026', @p1, @p2)", CompSetModule.CSLastDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                     End Sub)
                   Dim F = Session.Forms.RptSalesBill
                   F.SimpleButton1.PerformClick()
                   Dim Row = Picks.RowOf(F.DataGridView1, "customercol", "Ordering Buyer")
                   Assert.Equal("7", F.DataGridView1.Item("ordernocol", Row).Value)
                   Assert.Equal(Format(250D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("billamountcol", Row).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub AgentCommissionListsTheCommissionOfEachAgentsBill()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AgentCommissionReportToolStripMenuItem, Sub()
                                                                                                Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, agent, agentid, agentper, agentamt, compid, year) VALUES (904, @p0, 'Agent Buyer', 1000, 'Mani', 9, 2, 20, @p1, @p2)", CompSetModule.CSLastDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                            End Sub)
                   Dim F = Session.Forms.RptAgentCom
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(Format(20D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("agentamtcol", Picks.RowOf(F.DataGridView1, "agentcol", "Mani")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub LastSalesReportGivesEachItemsLatestSalesPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.LastSalesReportToolStripMenuItem, Sub()
                                                                                          Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, compid, year) VALUES (905, @p0, 'Early Buyer', 9, @p1, @p2)", CompSetModule.CSFromDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                          Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, compid, year) VALUES (906, @p0, 'Late Buyer', 11, @p1, @p2)", CompSetModule.CSFromDate.AddDays(1), GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                          Session.Scalar("INSERT INTO salesbilldetail (salesbillid, itemcode, itemname, price, priceunit, itemid, compid) SELECT salesbillid, 'L01', 'Ledger Book', billamount, 'Nos', 777, compid FROM salesbillmain WHERE salesbillrefno IN (905, 906)")
                                                                                      End Sub)
                   Dim F = Session.Forms.PurSalesPrePrice
                   F.RadioGroup1.SelectedIndex = 1
                   F.DateEdit1.DateTime = CompSetModule.CSToDate
                   F.SimpleButton1.PerformClick()
                   Dim Row = Picks.RowOf(F.DataGridView1, "itemnamecol", "Ledger Book")
                   Assert.Equal("Late Buyer", F.DataGridView1.Item("partycol", Row).Value)
                   Assert.Equal(Format(11D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("pricecol", Row).Value)
               End Sub)
    End Sub

    ''' <summary>The Crystal reports of sales and purchase: each opens RptForm on the company's entries of the dates chosen.</summary>
    <Theory>
    <InlineData("DatewiseSalesToolStripMenuItem", "RptSales", "SalesBillMain")>
    <InlineData("ToolStripMenuItem35", "RptSalesDC", "SalesDCMain")>
    <InlineData("SalesReturnToolStripMenuItem1", "RptSalesRtn", "SalesReturnMain")>
    <InlineData("CustomerOrderPendingReportsToolStripMenuItem", "RptSalesOrder", "SalesOrderMain")>
    <InlineData("DatewisePurchaseToolStripMenuItem", "RptPurchase", "PurBillMain")>
    <InlineData("CreditPurchaseToolStripMenuItem", "RptPurCC", "PurBillMain")>
    <InlineData("DCReportsToolStripMenuItem", "RptPurDC", "PurDCMain")>
    <InlineData("PurchaseReturnToolStripMenuItem1", "RptPurRtn", "PurReturnMain")>
    Public Sub ReportShowsTheEntriesOfTheCompanyAndDates(ByVal Item As String, ByVal Report As String, ByVal Table As String)
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) CType(Member(M, Item), ToolStripItem))
                   CType(Member(CallByName(Session.Forms, Report, CallType.Get), "SimpleButton2"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                   Dim Formula = Application.OpenForms.OfType(Of RptForm)().Last().CrystalReportViewer1.SelectionFormula
                   Assert.Contains("{" & Table & ".CompID}=" & GeneralSetting.MyCompanyID, Formula, StringComparison.OrdinalIgnoreCase)
                   Assert.Contains(Format(CompSetModule.CSLastDate, "MM/dd/yyyy"), Formula)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnSavesAReturnOfAnItem()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                      Accounts() : Party("Return Buyer", "Customer") : Item("R21", "Ribbon", 15)
                                                                                  End Sub)
                   Dim F = Session.Forms.SalesReturn
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Return Buyer", "TextEdit19=Ribbon", "TextEdit20=2", "TextEdit22=15", "TextEdit19=")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(30D, CDec(Session.Scalar("SELECT billamount FROM salesreturnmain WHERE customername='Return Buyer'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesPriceLevelSavesAGroupPriceOfAnItem()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PriceLevelsToolStripMenuItem, Sub() Item("W31", "Whistle", 40))
                   Dim F = Session.Forms.SalePriceGrp
                   Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Wholesale")
                   F.DataGridView.Item("purpricecol", Picks.RowOf(F.DataGridView, "itemnamecol", "Whistle")).Value = "35.00"
                   Entry.Fill(F, F.GroupControl5)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(35D, CDec(Session.Scalar("SELECT price FROM salespricegroup WHERE groupname='Wholesale' and itemname='Whistle'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemPriceShowsThePurchasePriceRaisedByThePercentage()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem25, Sub() Item("K41", "Kite", 80))
                   Dim F = Session.Forms.ItemPrice
                   F.TextEdit2.Text = "K41"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.TextEdit1.Text = "10"
                   Assert.Equal("88.00", F.DataGridView1.Item("dispricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Kite")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeProductPriceRaisesSalesPricesByThePercentage()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ChangeProductPriceToolStripMenuItem, Sub() Item("T51", "Top", 50))
                   Dim F = Session.Forms.ChProSerPrice
                   F.RadioGroup2.SelectedIndex = 0
                   F.SimpleButton3.PerformClick()
                   F.RadioGroup1.SelectedIndex = 1
                   F.TextEdit3.Text = "10"
                   F.ToolStripButton8.PerformClick()
                   Assert.Equal(55D, CDec(Session.Scalar("SELECT salesrate FROM itemmaster WHERE itemname='Top'")))
               End Sub)
    End Sub
End Class
