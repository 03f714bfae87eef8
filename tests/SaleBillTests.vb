' Tests open the sale bill and retail (cash) bill forms from Main, seed parties, items and tax
' ledgers, enter lines with Entry.Fill and save through Save. They then check the database: the
' salesbillmain header, transdata postings under the bill's transrefno, the VAT posted and the
' current stock. BillOf finds a bill by the item it sold, Header reads its columns, VoucherOf
' gives its voucher, and Posted and Taxed sum that voucher's rows. Save switches the shared
' Ui.Answer and puts it back to Yes. Some tests change session settings or company flags, and one
' restores them in a Finally block.
Imports easyaccount
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Sale bills and retail (cash) bills, each opened from Main.</summary>
Public Class SaleBillTests

    ''' <summary>The bill that sold an item (each test sells its own item).</summary>
    Private Shared Function BillOf(ByVal Item As String) As Object
        ' This relies on each test selling an item no other test sells, so a single bill matches.
        Return Session.Scalar("SELECT salesbillid FROM salesbilldetail WHERE itemname=@p0", Item)
    End Function

    ''' <summary>A column of a bill's header.</summary>
    Private Shared Function Header(ByVal Bill As Object, ByVal Column As String) As Object
        ' The column name is concatenated into the SQL, so only fixed names from this file are
        ' passed in.
        Return Session.Scalar("SELECT " & Column & " FROM salesbillmain WHERE salesbillid=@p0", Bill)
    End Function

    ''' <summary>The voucher number under which a bill posts its Sales rows.</summary>
    Private Shared Function VoucherOf(ByVal Bill As Object) As Object
        Return Header(Bill, "transrefno")
    End Function

    ''' <summary>What a bill's voucher posted to a ledger.</summary>
    Private Shared Function Posted(ByVal Ledger As Object, ByVal Column As String, ByVal Voucher As Object) As Decimal
        ' COALESCE makes a voucher with no matching rows give 0, since CDec on a database null
        ' would throw.
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(" & Column & "), 0) FROM transdata WHERE ledgername=@p0 and vouchertype='Sales' and entryrefno=@p1", Ledger, Voucher))
    End Function

    ''' <summary>What a bill's voucher posted as VAT.</summary>
    Private Shared Function Taxed(ByVal Voucher As Object) As Decimal
        ' Only credit rows tagged VAT under the voucher are summed, whatever ledger they hit.
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(credit), 0) FROM transdata WHERE taxtype='VAT' and vouchertype='Sales' and entryrefno=@p0", Voucher))
    End Function

    ''' <summary>The ledgers a bill posts to, an item taxed at 5% VAT and the sales tax ledger of that rate.</summary>
    Private Shared Sub TaxedItem(ByVal Code As String, ByVal Name As String, ByVal Rate As Decimal)
        SalesTests.Accounts()
        SalesTests.Item(Code, Name, Rate)
        ' Setting vatper to 5 makes each bill amount the net price plus 5%. For example, 2 at 30
        ' is 60 + 3 = 63.
        Session.Scalar("UPDATE itemmaster SET vatper=5 WHERE itemname=@p0", Name)
        ' The tax ledger is created only when no 5% VAT sales-tax ledger exists yet, so repeated
        ' calls across tests add no duplicates.
        If CInt(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE dtissalestax='True' and dutytaxtype='VAT' and dttax=5")) > 0 Then Exit Sub
        Dim Tax = VoucherTests.Ledger("Output VAT 5", "Duties & Taxes")
        ' The flags make the new ledger the sales-tax ledger for 5% VAT, calculated on total
        ' sales.
        Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=5, dutytaxtype='VAT', dtissalestax='True', calcmethod='On Total Sales', indirectaffect='False' WHERE ledgerid=@p0", Tax)
    End Sub

    Private Shared Function Stock(ByVal Name As String) As String
        ' The current stock is read as text up to the year's end date, for example "98".
        Return CurStockFunctions.GetCurStock(CInt(Session.Scalar("SELECT itemid FROM itemmaster WHERE itemname=@p0", Name)), Name, CompSetModule.CSToDate, True)
    End Function

    ''' <summary>Yes on the bill's save question, No on its print question.</summary>
    Private Shared Sub Save(ByVal Yes As DevExpress.XtraEditors.SimpleButton)
        ' Answer is put back to Yes after the click, so prompts raised by later steps in the test
        ' do not receive No.
        Ui.Answer = "No"
        Yes.PerformClick()
        Ui.Answer = "Yes"
    End Sub

    ''' <summary>A day of the year no other test dates its bills on: the bill lists show the bills of the last entry's day.</summary>
    Private Shared Function ListedDay() As Date
        ' The list date is the ninth day after the year's start.
        Return CompSetModule.CSFromDate.AddDays(9)
    End Function

    ''' <summary>A bill picked in the bill list and recalled with Enter, as the user does.</summary>
    Private Shared Sub Recall(ByVal List As ToolStripButton, ByVal Bills As DataGridView, ByVal Bill As Object)
        List.PerformClick()
        ' Column 0 of the bill's row is made current before Enter, as the recall works from the
        ' current row.
        Bills.CurrentCell = Bills.Item(0, Picks.RowOf(Bills, "billidcol", Bill))
        Session.Press(Bills, Keys.Enter)
        Ui.Pump()
    End Sub

    ''' <summary>The report the Print button hands to the report window, which is closed once shown.</summary>
    Private Shared Function Printed(ByVal Print As ToolStripButton) As ReportDocument
        Dim Report As ReportDocument = Nothing
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    ' Ticks before the report window shows do nothing. Once it
                                    ' shows, its ReportSource is kept and the window is closed,
                                    ' letting the Print click return. If the window never shows,
                                    ' the function gives Nothing.
                                    If Not Session.Forms.RptForm.Visible Then Exit Sub
                                    Report = CType(Session.Forms.RptForm.CrystalReportViewer1.ReportSource, ReportDocument)
                                    Session.Forms.RptForm.Close()
                                End Sub
        Closer.Start()
        Print.PerformClick()
        ' The timer stops after the click, so it cannot close a report window in a later step.
        Closer.Stop()
        Return Report
    End Function

    <Fact>
    Public Sub SaleBillSavesACreditBillWithItsTaxPostsItAndRefusesAnEmptyBillNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   Picks.AddParty("Ravi Traders", "Customer") : TaxedItem("S01", "Soap", 25)
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   Dim No = F.TextEdit26.Text
                   ' Clearing TextEdit26 draws the bill-number refusal, after which the number
                   ' read before is put back and the line is entered: 2 Soap at 30.
                   Entry.Fill(F, F.GroupControl5, "TextEdit26=", "TextEdit26=" & No, "TextEdit2=Ravi", "TextEdit19=Soap", "TextEdit20=2", "TextEdit22=30", "TextEdit19=")
                   Assert.Contains("Please Type SALES BILL NUMBER..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Soap"), Voucher = VoucherOf(Bill)
                   ' The bill is 2 × 30 = 60 net plus 5% VAT of 3, giving 63. The customer is
                   ' debited 63, the sales ledger credited 60 and the VAT ledger 3, and the stock
                   ' falls by 2 to 98.
                   Assert.Equal(63D, CDec(Header(Bill, "billamount")))
                   Assert.Equal(63D, Posted("Ravi Traders", "debit", Voucher))
                   Assert.Equal(60D, Posted(Header(Bill, "salesledger"), "credit", Voucher))
                   Assert.Equal(3D, Taxed(Voucher))
                   Assert.Equal("98", Stock("Soap"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaleBillIsListedRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   Picks.AddParty("Mani Stores", "Customer") : TaxedItem("S02", "Comb", 10)
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   F.DateEdit1.DateTime = ListedDay()
                   ' With no price typed, the line takes the item's rate: 2 × 10 = 20 + 1 VAT =
                   ' 21.00.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Mani", "TextEdit19=Comb", "TextEdit20=2", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Comb"), Voucher = VoucherOf(Bill)
                   Recall(F.ToolStripButton4, F.DataGridView3, Bill)
                   Assert.Equal("21.00", F.DataGridView3.Item("billamountcol", Picks.RowOf(F.DataGridView3, "billidcol", Bill)).Value)
                   Assert.Equal("Mani Stores", F.TextEdit2.Text)
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=4", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' Editing the quantity to 4 gives 40 + 2 VAT = 42 under the same voucher,
                   ' replacing the earlier 21 rather than adding to it.
                   Assert.Equal(42D, Posted("Mani Stores", "debit", Voucher))
                   Assert.Equal(2D, Taxed(Voucher))
                   Recall(F.ToolStripButton4, F.DataGridView3, Bill)
                   ' The report handed to the window must carry the recalled bill's ID as its
                   ' SalesBillID parameter.
                   Assert.Equal(Bill, Printed(F.ToolStripButton5).ParameterValues("SalesBillID"))
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM salesbillmain WHERE salesbillid=@p0", Bill)))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype='Sales' and entryrefno=@p0", Voucher)))
                   ' After deletion, the bill, its Sales rows and the customer's current balance
                   ' are all gone, the balance back to 0.
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT curbalance FROM ledgermastyear y JOIN ledgermast l ON l.ledgerid=y.ledgerid WHERE l.ledgername=@p0", "Mani Stores")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaleBillPricesAnItemAtItsPriceListMrpForAnMrpPriceCustomer()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   Session.Scalar("UPDATE partymast SET pricetype='MRP Price' WHERE partyid=@p0", Picks.AddParty("Mrp Buyer", "Customer"))
                                                                                   SalesTests.Accounts() : SalesTests.Item("S05", "Mug", 25)
                                                                                   Session.Scalar("INSERT INTO pricelist (itemcode, itemname, price, mrp, compid, itemid, pricelistno) SELECT itemcode, itemname, 20, 30, compid, itemid, 41 FROM itemmaster WHERE itemname='Mug'")
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   ' Price list 41 offers price 20 and MRP 30. For a customer of type MRP Price,
                   ' the line must take 30.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Mrp Buyer", "ComboBoxEdit19=41", "TextEdit19=Mug", "TextEdit20=1", "TextEdit19=")
                   ' The list goes again: Price List offers a new list a copy of any earlier one.
                   Session.Scalar("DELETE FROM pricelist WHERE pricelistno=41")
                   Assert.Equal("30.00", F.DataGridView1.Item("pricecol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaleBillPrintedTwiceAsTextShowsTheBillOnceWithItsFractionalTotalQuantity()
        Ui.Run(Sub()
                   ' The SMS text layout (7).
                   SalesTests.DosPrint(7, Sub()
                                              MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                                              Picks.AddParty("Text Print Buyer", "Customer") : TaxedItem("S04", "Rice Kilo", 40)
                                                                                                          End Sub)
                                              Dim F = Entry.Opened(Of SaleBill)()
                                              F.DateEdit1.DateTime = ListedDay()
                                              Entry.Fill(F, F.GroupControl5, "TextEdit2=Text Print Buyer", "TextEdit19=Rice Kilo", "TextEdit20=2.5", "TextEdit19=")
                                              Save(F.SimpleButton1)
                                              Recall(F.ToolStripButton4, F.DataGridView3, BillOf("Rice Kilo"))
                                              F.ToolStripButton5.PerformClick()
                                              F.ToolStripButton5.PerformClick()
                                              Dim Text = F.TextBox2.Text
                                              ' The first and last positions match only when TOTAL
                                              ' AMOUNT appears at most once, and the next assert
                                              ' proves it appears. So the second print must
                                              ' replace the text rather than add to it.
                                              Assert.Equal(Text.IndexOf("TOTAL AMOUNT"), Text.LastIndexOf("TOTAL AMOUNT"))
                                              ' A quantity of 2.5 prints with three decimals, as
                                              ' 2.500.
                                              Assert.Contains(" TOTAL AMOUNT  2.500", Text)
                                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaleBillLeavesABillWhosePaymentIsReceivedAsItWas()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   Picks.AddParty("Paid Buyer", "Customer") : TaxedItem("S03", "Brush", 40)
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   Dim No = F.TextEdit26.Text
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Paid Buyer", "TextEdit19=Brush", "TextEdit20=1", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Brush")
                   ' The bill is marked as having its payment received straight in the database,
                   ' then recalled by its number.
                   Session.Scalar("UPDATE salesbillmain SET ispaymentrecd='True' WHERE salesbillid=@p0", Bill)
                   F.TextEdit26.Text = No
                   Session.Press(F.TextEdit26, Keys.Enter)
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=5", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' The quantity edit to 5 is refused with the payment-received message, and the
                   ' bill stays at 1 × 40 + 2 VAT = 42.
                   Assert.Contains(Ui.Shown, Function(Text) Text.StartsWith("PAYMENT RECEIVED for this BILL..!"))
                   Assert.Equal(42D, CDec(Header(Bill, "billamount")))
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillSavesACashBillWithItsTaxIntoTheCashLedgerAndRefusesAZeroPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub() TaxedItem("O11", "Oil Tin", 120))
                   Dim F = Entry.Opened(Of CashBill)()
                   ' A price of 0 draws the refusal naming the item, after which 100 is entered: 3
                   ' × 100 = 300 + 15 VAT = 315.
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Oil Tin", "TextEdit20=3", "TextEdit22=0", "TextEdit22=100", "TextEdit19=")
                   Assert.Contains("Please Type Oil Tin PRICE..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Oil Tin"), Voucher = VoucherOf(Bill)
                   ' A retail bill is stored as a Cash Bill, and its 315 is debited to the cash
                   ' ledger named on its header instead of a party ledger. The stock falls by 3 to
                   ' 97.
                   Assert.Equal("Cash Bill", Header(Bill, "creditcash"))
                   Assert.Equal(315D, Posted(Header(Bill, "cashledgername"), "debit", Voucher))
                   Assert.Equal(15D, Taxed(Voucher))
                   Assert.Equal("97", Stock("Oil Tin"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillIsListedRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub() TaxedItem("O12", "Ghee Jar", 100))
                   Dim F = Entry.Opened(Of CashBill)()
                   F.DateEdit1.DateTime = ListedDay()
                   ' With no price typed, the line takes the item's rate of 100: 3 × 100 + 15 VAT
                   ' = 315.00.
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Ghee Jar", "TextEdit20=3", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Ghee Jar"), Voucher = VoucherOf(Bill)
                   Recall(F.ToolStripButton10, F.DataGridView3, Bill)
                   Assert.Equal("315.00", F.DataGridView3.Item("billamountcol", Picks.RowOf(F.DataGridView3, "billidcol", Bill)).Value)
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=4", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' The edit to 4 gives 400 + 20 VAT = 420 under the same voucher.
                   Assert.Equal(420D, Posted(Header(Bill, "cashledgername"), "debit", Voucher))
                   Assert.Equal(20D, Taxed(Voucher))
                   Recall(F.ToolStripButton10, F.DataGridView3, Bill)
                   Assert.Equal(Bill, Printed(F.ToolStripButton5).ParameterValues("SalesBillID"))
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype='Sales' and entryrefno=@p0", Voucher)))
                   ' Deleting the bill puts its 4 units back, so the stock returns to 100.
                   Assert.Equal("100", Stock("Ghee Jar"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillEditedPostsItsAgentCommissionJournalAgain()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                          TaxedItem("O15", "Agent Soap", 100)
                                                                                          Picks.GroupLedger("Cash Agent", "Agents") : Picks.GroupLedger("Cash Agent Commission", "Agent Commission")
                                                                                          ' Agent entry is turned on in the company settings
                                                                                          ' so that the agent, commission and
                                                                                          ' commission-ledger fields take part in the bill.
                                                                                          Session.Scalar("UPDATE compmast SET salesagent='True', showagentinfo='True' WHERE compname='Demo Company'")
                                                                                      End Sub)
                   Try
                       Dim F = Entry.Opened(Of CashBill)()
                       F.DateEdit1.DateTime = ListedDay()
                       ' A 5 goes into the commission field, with the agent and commission ledgers
                       ' picked from their combo boxes.
                       Entry.Fill(F, F.GroupControl5, "TextEdit19=Agent Soap", "TextEdit20=2", "TextEdit19=", "ComboBoxEdit12=Cash Agent", "TextEdit15=5", "ComboBoxEdit17=Cash Agent Commission")
                       Save(F.SimpleButton1)
                       Dim Bill = BillOf("Agent Soap"), Journal = Header(Bill, "journalno")
                       Recall(F.ToolStripButton10, F.DataGridView3, Bill)
                       F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                       Entry.Fill(F, F.GroupControl5, "TextEdit20=4", "TextEdit19=")
                       Save(F.SimpleButton1)
                       ' The edit keeps the bill's journal number, and the commission ledger's
                       ' debit under that journal must be 10.5.
                       Assert.Equal(Journal, Header(Bill, "journalno"))
                       Assert.Equal(10.5D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE ledgername='Cash Agent Commission' and vouchertype='Journal' and entryrefno=@p0", Journal)))
                   Finally
                       ' The company flags are turned off and both agent ledgers made inactive
                       ' even when an assert fails, so later tests see neither.
                       Session.Scalar("UPDATE compmast SET salesagent='False', showagentinfo='False' WHERE compname='Demo Company'")
                       Session.Scalar("UPDATE ledgermast SET active='False' WHERE ledgername IN ('Cash Agent', 'Cash Agent Commission')")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillForAPartyWithNoPriceGroupAfterOneWithAGroupTakesItsSalesRate()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                          TaxedItem("O16", "Plain Soap", 100)
                                                                                          Session.Scalar("UPDATE partymast SET pricegroup='Cash Gold' WHERE partyid=@p0", Picks.AddParty("Gold Cash Buyer", "Customer"))
                                                                                          Session.Scalar("UPDATE partymast SET pricegroup=NULL, pricetype='Sales Price' WHERE partyid=@p0", Picks.AddParty("Plain Cash Buyer", "Customer"))
                                                                                          Session.Scalar("INSERT INTO salespricegroup (groupname, itemid, itemcode, itemname, price, compid) SELECT 'Cash Gold', itemid, itemcode, itemname, 70, compid FROM itemmaster WHERE itemname='Plain Soap'")
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of CashBill)()
                   ' The buyer in the Cash Gold group is entered first and confirmed with Enter,
                   ' so its group price of 70 is in force before the plain buyer replaces it.
                   F.TextEdit2.Text = "Gold Cash Buyer"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.TextEdit2.Focus()
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Plain Cash Buyer", "TextEdit19=Plain Soap", "TextEdit20=1", "TextEdit19=")
                   ' The group price is removed before the assert, so it is gone even if the
                   ' assert fails. The line must show the item's own rate of 100, not the group's
                   ' 70.
                   Session.Scalar("DELETE FROM salespricegroup WHERE groupname='Cash Gold'")
                   Assert.Equal("100.00", F.DataGridView1.Item("pricecol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillOpensThePointOfSaleWhenTheCompanyUsesIt()
        Ui.Run(Sub()
                   ' Company Settings' "Use POS for Cash Bill", as it sets it for the session.
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub() CompSetModule.CSInvUsePOStoCASHBILL = True)
                   ' With the setting on, the menu item opens no CashBill at all, only the POS
                   ' form.
                   Assert.Empty(Application.OpenForms.OfType(Of CashBill)())
                   Assert.StartsWith("Retail POS (Point Of Sale)", Entry.Opened(Of POS)().Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillIsCancelledWithItsStockUnderTheSingleStockSystem()
        Ui.Run(Sub()
                   ' The single stock option of genoptions, as the start loads it for the session.
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                          TaxedItem("O13", "Cashbill Salt Bag", 40)
                                                                                          ' The single stock system is switched on for the
                                                                                          ' session in the seed callback, before the bill form
                                                                                          ' opens.
                                                                                          GeneralSetting.IsSingleStkSystem = True
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of CashBill)()
                   Dim No = F.TextEdit26.Text
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Cashbill Salt Bag", "TextEdit20=2", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Dim Bill = BillOf("Cashbill Salt Bag")
                   ' Saving a bill of 2 writes exactly one itemtrans row under the bill's ID.
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM itemtrans WHERE transtype='Sales Bill' and transid=@p0", Bill)))
                   F.TextEdit26.Text = No
                   Session.Press(F.TextEdit26, Keys.Enter)
                   ' The bill is recalled by its number and ToolStripButton4 cancels it. That
                   ' marks the header cancelled and removes its itemtrans rows.
                   F.ToolStripButton4.PerformClick()
                   Assert.Contains("SALES BILL CANCELLED SUCCESSFULLY..!!", Ui.Shown)
                   Assert.True(CBool(Header(Bill, "iscancelled")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM itemtrans WHERE transtype='Sales Bill' and transid=@p0", Bill)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Under the single stock system the retail bill shows a pack item's stock as its opening less
    ''' what went out, not what went out less the opening.
    ''' </summary>
    <Fact>
    Public Sub RetailBillShowsAPackItemsStockLessItsSalesUnderTheSingleStockSystem()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                          TaxedItem("O14", "Packed Salt", 40)
                                                                                          ' The item is a multiple-unit item of 6 packets per
                                                                                          ' pack, with one decimal.
                                                                                          Session.Scalar("UPDATE itemmaster SET unit='Salt Pack', mainunit='Salt Pack', innerunit='Salt Pkt', unitnos=6, decimal=1, unittype='Multiple' WHERE itemname='Packed Salt'")
                                                                                          ' The item opens the year with 10 packs.
                                                                                          Session.Scalar("INSERT INTO itemmastyear (year, opstock, compid, itemname, itemcode) VALUES (@p0, 10, @p1, 'Packed Salt', 'O14')", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID)
                                                                                          ' A sale of 2 packs already stands in itemtrans
                                                                                          ' under bill ID 0, dated the year's start.
                                                                                          Session.Scalar("INSERT INTO itemtrans (year, compid, transid, transdate, transtype, isinput, slno, itemname, itemcode, qty, qtyunit, free, mainunit, innerunit, unittype, decimal, unitnos) VALUES (@p0, @p1, 0, @p2, 'Sales Bill', 'False', 1, 'Packed Salt', 'O14', 2, 'Salt Pack', 0, 'Salt Pack', 'Salt Pkt', 'Multiple', 1, 6)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID, CompSetModule.CSFromDate)
                                                                                          GeneralSetting.IsSingleStkSystem = True
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of CashBill)()
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Packed Salt")
                   ' Typing the item shows its stock as 10 - 2 = 8.0 packs, not 2 - 10.
                   Assert.Equal(" Packed Salt : 8.0 Salt Pack ", F.LabelControl29.Text)
               End Sub)
    End Sub
End Class
