' Drives the purchase screens the way a user does and checks what each save, edit and delete
' leaves in the database. Each test runs inside Ui.Run and opens its screen from Main through
' MasterTests.Open, which is handed a setup lambda that seeds suppliers, items, ledgers or bills.
' Fields are typed through Entry.Fill, entries are saved or deleted with the form's buttons, and
' the results are read back with Session.Scalar, from transdata for ledger balances, or from
' CurStockFunctions for stock. Most tests follow the same order: save, recall through the View
' list, edit and save again, recall again, then delete, with amounts checked after each step.
Imports System.Reflection
Imports easyaccount

''' <summary>Purchase orders, challans, bills, returns, payments and lists, each opened from Main.</summary>
Public Class PurchaseTests

    ''' <summary>
    ''' Seeds what a purchase needs: the accounts from SalesTests, a supplier party with its Sundry
    ''' Creditors ledger, and the item under the given code.
    ''' </summary>
    Private Shared Sub Data(ByVal Supplier As String, ByVal Code As String, ByVal ItemName As String)
        SalesTests.Accounts() : Picks.AddParty(Supplier, "Supplier") : SalesTests.Item(Code, ItemName, 20)
    End Sub

    ''' <summary>
    ''' The item taxed at 5% VAT, the input VAT ledger of that rate that the purchase entries add for it, and
    ''' Duties &amp; Taxes in the tax grid of the purchase voucher types on the side each entry takes it, as New
    ''' Voucher Type saves it: a purchase adds the tax as a debit, a return as a credit.
    ''' </summary>
    Private Shared Sub Tax(ByVal ItemName As String)
        ' All of these run on every call, so the voucher-type tax sides are set even when the VAT
        ' ledger already exists from an earlier test.
        Session.Scalar("UPDATE itemmaster SET vatper=5 WHERE itemname=@p0", ItemName)
        Session.Scalar("UPDATE vtypestru SET credit='False' WHERE vouchername='Purchase' and groupname='Duties & Taxes' and grptype=3")
        Session.Scalar("UPDATE vtypestru SET debit='False' WHERE vouchername='Purchase Return' and groupname='Duties & Taxes' and grptype=3")
        ' The Input VAT 5 ledger is marked as a duty/tax ledger only once; later calls stop here
        ' because its name is already in ledgermast.
        If CInt(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername='Input VAT 5'")) > 0 Then Exit Sub
        ' dtissalestax='False' marks the 5% VAT rate as input tax, so purchase entries pick this
        ' ledger for the item's tax.
        Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=5, dutytaxtype='VAT', dtissalestax='False', calcmethod='VAT Rate', indirectaffect='False' WHERE ledgerid=@p0", VoucherTests.Ledger("Input VAT 5", "Duties & Taxes"))
    End Sub

    ''' <summary>What a ledger is owed (credits less debits) by the entries posted to it.</summary>
    Private Shared Function Owed(ByVal Ledger As String) As Decimal
        ' COALESCE turns "no postings" into 0, so a deleted entry reads as 0 rather than failing
        ' the CDec. A credit bill of 105 reads as 105, and a return that debits the supplier 21
        ' reads as -21.
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(credit - debit), 0) FROM transdata WHERE ledgername=@p0", Ledger))
    End Function

    ''' <summary>An item's stock as the entry screens show it when the item is picked.</summary>
    Private Shared Function Stock(ByVal ItemName As String) As Decimal
        ' The id stays an Object from Scalar and is passed on as it is; the stock is taken up to
        ' CSToDate.
        Dim ID = Session.Scalar("SELECT itemid FROM itemmaster WHERE itemname=@p0", ItemName)
        Return CDec(CurStockFunctions.GetCurStock(ID, ItemName, CompSetModule.CSToDate, True))
    End Function

    ''' <summary>A control or menu item of a form by its name.</summary>
    Private Shared Function Part(ByVal Owner As Object, ByVal Name As String) As Object
        ' Reflection reads an instance property whether or not it is public, which lets the tests
        ' reach controls the forms do not expose. An unknown name makes GetProperty return
        ' Nothing, so GetValue throws a NullReferenceException.
        Return Owner.GetType().GetProperty(Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Owner)
    End Function

    ''' <summary>
    ''' The form's list of entries (its View button), printed to its preview (which shows the supplier, or
    ''' what Printed says), then the supplier's entry recalled into the form with Enter on its row.
    ''' </summary>
    Private Shared Sub Recall(ByVal F As Form, ByVal View As ToolStripButton, ByVal NameCol As String, ByVal Supplier As String, Optional ByVal Printed As String = Nothing)
        View.PerformClick()
        ' ToolStripButton7 prints the list to the preview, whose text TextBox1 then holds.
        CType(Part(F, "ToolStripButton7"), ToolStripButton).PerformClick()
        ' Payment lists print the amount rather than the supplier, so the payment tests pass
        ' Printed; the other tests leave it Nothing and the supplier's name is looked for.
        Assert.Contains(If(Printed, Supplier), CType(Part(F, "TextBox1"), TextBox).Text)
        Dim List = CType(Part(F, "DataGridView3"), DataGridView)
        ' RowOf takes the first row whose cell equals the supplier and throws if there is none, so
        ' the entry has to be listed for the recall to go on.
        List.CurrentCell = List.Item(0, Picks.RowOf(List, NameCol, Supplier))
        Session.Press(List, Keys.Enter)
        ' The message queue is pumped so that the entry Enter loads is in the form before the test
        ' edits it.
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub PurchaseOrderIsSavedWithTaxRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseOrderToolStripMenuItem, Sub()
                                                                                        ' A second supplier is seeded so the order can later
                                                                                        ' be moved onto it.
                                                                                        Data("Order Seller", "P01", "Pencil") : Tax("Pencil") : Picks.AddParty("Order Seller Two", "Supplier")
                                                                                    End Sub)
                   Dim F = Session.Forms.PurchaseOrder
                   ' Blanking the price (TextEdit22) and picking Pencil twice draw the two
                   ' messages asserted next. The final blank item name ends the line entry.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Order Seller", "TextEdit19=Pencil", "TextEdit20=5", "TextEdit22=", "TextEdit22=20", "TextEdit19=Pencil", "TextEdit19=")
                   Assert.Contains("Please Type Pencil PRICE..!!", Ui.Shown)
                   Assert.Contains("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   ' 5 pencils at 20 make 100, and 5% VAT adds 5, giving 105.
                   Assert.Equal(105D, CDec(Session.Scalar("SELECT purorderamount FROM purordermain WHERE suppliername='Order Seller'")))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Order Seller")
                   Assert.Equal("Pencil", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton5.PerformClick()
                   Dim Printed As Object = CallByName(Part(Session.Forms.RptForm, "CrystalReportViewer1"), "ReportSource", CallType.Get)
                   ' The report is opened for the saved order: its PurOrderID parameter equals
                   ' that order's id.
                   Assert.Equal(Session.Scalar("SELECT purordid FROM purordermain WHERE suppliername='Order Seller'"), Printed.ParameterValues("PurOrderID"))
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=2")
                   F.SimpleButton1.PerformClick()
                   ' Quantity 2 gives 2 × 20 = 40, plus 5% VAT of 2, giving 42.
                   Assert.Equal(42D, CDec(Session.Scalar("SELECT purorderamount FROM purordermain WHERE suppliername='Order Seller'")))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Order Seller")
                   F.TextEdit2.Focus()
                   ' Focusing the supplier box brings up the party grid; Enter on Order Seller
                   ' Two's row moves the recalled order to that supplier.
                   F.PartyMastQueryDataGridView.CurrentCell = F.PartyMastQueryDataGridView.Item("namecol", Picks.RowOf(F.PartyMastQueryDataGridView, "namecol", "Order Seller Two"))
                   Session.Press(F.PartyMastQueryDataGridView, Keys.Enter)
                   Entry.Fill(F, F.GroupControl5)
                   F.SimpleButton1.PerformClick()
                   ' Saving under the new supplier still leaves a single Pencil detail row.
                   Assert.Equal(1, Session.Scalar("SELECT COUNT(*) FROM purorderdetail WHERE itemname='Pencil'"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Order Seller Two")
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM purorderdetail WHERE itemname='Pencil'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseDCTakesStockInAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseDCMenuItem, Sub() Data("DC Seller", "P02", "Scale"))
                   Dim F = Session.Forms.PurchaseDC
                   ' Blanking the challan number (TextEdit7) draws its message before PDC-1 is
                   ' typed.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Seller", "TextEdit7=", "TextEdit7=PDC-1", "ComboBoxEdit6=Direct DC", "TextEdit19=Scale", "TextEdit20=5", "TextEdit22=20", "TextEdit19=")
                   Assert.Contains("Please Type PURCHASE DELIVERY CHALLAN NO..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("DC Seller", Session.Scalar("SELECT suppliername FROM purdcmain WHERE dcno='PDC-1'"))
                   ' 5 received on top of 100; the deletion at the end brings the stock back to
                   ' 100.
                   Assert.Equal(105D, Stock("Scale"))
                   Recall(F, F.ToolStripButton4, "supnamecol", "DC Seller")
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=2")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(102D, Stock("Scale"))
                   Session.Scalar("INSERT INTO godownmast (compid, godownname, street, area, place, pincode) VALUES (@p0, 'DC Store', '', '', '', '')", GeneralSetting.MyCompanyID)
                   ' Multi-godown is on only while the supplier and challan are filled, and
                   ' Finally switches it off even if Fill throws, so later tests run
                   ' single-godown.
                   CompSetModule.CSInvUseMultiGodown = True
                   Try
                       Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Seller", "TextEdit7=PDC-1")
                   Finally
                       CompSetModule.CSInvUseMultiGodown = False
                   End Try
                   ' The recalled challan is renumbered PDC-2 and saved. The stock stays 102, so
                   ' the 2 are not received a second time, and the line's godown becomes DC Store.
                   F.TextEdit7.Text = "PDC-2" : Session.Press(F.TextEdit7, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(102D, Stock("Scale"))
                   Assert.Equal("DC Store", Session.Scalar("SELECT godname FROM purdcsub WHERE itemname='Scale'"))
                   Recall(F, F.ToolStripButton4, "supnamecol", "DC Seller")
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(100D, Stock("Scale"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseBillPostsACreditBillWithTaxAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseBillToolStripMenuItem, Sub()
                                                                                       Data("Bill Seller", "P03", "Ruler") : Tax("Ruler")
                                                                                   End Sub)
                   Dim F = Entry.Opened(Of PurchaseBill)()
                   ' Blanking the supplier bill number (TextEdit26) and the bill amount
                   ' (TextEdit14), and picking Ruler twice, draw the three messages asserted next.
                   ' The amount typed, 105, matches 5 × 20 plus 5% VAT.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Bill Seller", "TextEdit26=", "TextEdit26=SB-9", "TextEdit14=", "TextEdit14=105", "TextEdit19=Ruler", "TextEdit20=5", "TextEdit22=20", "TextEdit19=Ruler", "TextEdit19=")
                   Assert.Contains("Please Type SUPPLIER BILL NUMBER..!!", Ui.Shown)
                   Assert.Contains("Please Type PURCHASE BILL AMOUNT..!!", Ui.Shown)
                   Assert.Contains("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Credit Bill", Session.Scalar("SELECT creditcash FROM purbillmain WHERE purbillno='SB-9'"))
                   ' The supplier is credited the whole bill, 105, while Input VAT 5 takes the 5
                   ' of tax as a debit under the bill's reference.
                   Assert.Equal(105D, Owed("Bill Seller"))
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE ledgername='Input VAT 5' and refno='SB-9'")))
                   Assert.Equal(105D, Stock("Ruler"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Bill Seller")
                   ' The bill amount is typed along with the new quantity: 2 × 20 + 2 of VAT = 42.
                   Entry.Fill(F, F.GroupControl5, "TextEdit14=42", "TextEdit20=2")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(42D, Owed("Bill Seller"))
                   Assert.Equal(102D, Stock("Ruler"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Bill Seller")
                   F.ToolStripButton2.PerformClick()
                   ' Deleting takes both the supplier's postings and the stock received back out,
                   ' so the balance returns to 0 and the stock to 100.
                   Assert.Equal(0D, Owed("Bill Seller"))
                   Assert.Equal(100D, Stock("Ruler"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CashPurchaseBillPaysFromCashAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem26, Sub()
                                                                             Data("Cash Seller", "P04", "Stapler") : Tax("Stapler")
                                                                         End Sub)
                   Dim F = Entry.Opened(Of PurchaseBillCash)()
                   ' On the cash bill form the two date edits and the popup container sit on a
                   ' ToolStrip.
                   Assert.All(New Control() {F.DateEdit3, F.DateEdit4, F.PopupContainerEdit1}, Sub(C) Assert.IsAssignableFrom(Of ToolStrip)(C.Parent))
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Cash Seller", "TextEdit26=CB-4", "TextEdit19=Stapler", "TextEdit20=5", "TextEdit22=20", "TextEdit19=Stapler", "TextEdit19=")
                   Assert.Contains("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", Ui.Shown)
                   ' 100.00 does not match the 105 the lines add up to, so the save shows "Please
                   ' Verify BILL AMOUNT" and the next save is made with 105.00.
                   F.TextEdit10.Text = "100.00"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Verify BILL AMOUNT..!!", Ui.Shown)
                   F.TextEdit10.Text = "105.00"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Cash Bill", Session.Scalar("SELECT creditcash FROM purbillmain WHERE purbillno='CB-4'"))
                   ' A cash bill credits the Cash ledger under voucher type Purchase instead of
                   ' leaving the amount owed to the supplier.
                   Assert.Equal(105D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE ledgername='Cash' and vouchertype='Purchase' and credit=105")))
                   Assert.Equal(105D, Stock("Stapler"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Cash Seller")
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=2")
                   ' The bill amount has to follow the new quantity, 2 × 20 + 5% = 42, for the
                   ' save to pass its check.
                   F.TextEdit10.Text = "42.00"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(42D, CDec(Session.Scalar("SELECT billamount FROM purbillmain WHERE purbillno='CB-4'")))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Cash Seller")
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM purbillmain WHERE purbillno='CB-4'"))
                   Assert.Equal(100D, Stock("Stapler"))
                   ' Move-down on the last add/less row keeps the row where it is.
                   F.SimpleButton11.PerformClick()
                   F.DataGridView2.CurrentCell = F.DataGridView2.Item("addlesscol", 0)
                   F.SimpleButton11.PerformClick()
                   ' Row 1 is the last of the two rows counted below, so SimpleButton10 acts on
                   ' the last add/less row.
                   F.DataGridView2.CurrentCell = F.DataGridView2.Item("addlesscol", 1)
                   F.SimpleButton10.PerformClick()
                   Assert.Equal(2, F.DataGridView2.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseReturnSendsStockBackWithTaxAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseReturnToolStripMenuItem, Sub()
                                                                                         Data("Return Seller", "P05", "Glue") : Tax("Glue")
                                                                                     End Sub)
                   Dim F = Session.Forms.PurchaseReturn
                   ' Quantity -1 draws the quantity message; 1 × 20 = 20, plus 5% VAT, gives 21.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Return Seller", "TextEdit19=Glue", "TextEdit20=-1", "TextEdit20=1", "TextEdit22=20", "TextEdit19=")
                   Assert.Contains("Please Type Glue QUANTITY..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(21D, CDec(Session.Scalar("SELECT billamount FROM purreturnmain WHERE suppliername='Return Seller'")))
                   ' The return debits the supplier, so what is owed goes negative, and the stock
                   ' goes out, from 100 to 99.
                   Assert.Equal(-21D, Owed("Return Seller"))
                   Assert.Equal(99D, Stock("Glue"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Return Seller")
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=2")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(-42D, Owed("Return Seller"))
                   Assert.Equal(98D, Stock("Glue"))
                   Recall(F, F.ToolStripButton4, "billnamecol", "Return Seller")
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0D, Owed("Return Seller"))
                   Assert.Equal(100D, Stock("Glue"))
                   ' A return against a bill, of an item picked from that bill, keeps the bill's price, whatever
                   ' price type the supplier has (Ledger Master's default here).
                   Session.Scalar("UPDATE partymast SET pricetype='Purchase Price' WHERE name='Return Seller'")
                   ' Bill PB-805 is written straight to the tables, with Glue at 15 instead of the
                   ' item's 20, so that the price the return keeps can be told apart.
                   Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, purbilldate, supplierid, ledgerid, suppliername, purbillno, creditcash, subtotal, billamount, partamt, billreturnamt, ispaid, compid, year) SELECT 805, @p0, @p0, partyid, ledgerid, name, 'PB-805', 'Credit Bill', 150, 150, 150, 0, 'False', compid, @p1 FROM partymast WHERE name='Return Seller'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                   Session.Scalar("INSERT INTO purbilldetail (purbillid, itemid, itemcode, itemname, price, priceunit, compid, year) SELECT purbillid, itemid, itemcode, itemname, 15, 'Nos', itemmaster.compid, purbillmain.year FROM purbillmain, itemmaster WHERE purbillno='PB-805' and itemname='Glue'")
                   ' The same item picked again on the next line is refused.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Return Seller", "TextEdit10=PB-805", "TextEdit11=15", "TextEdit10=", "TextEdit19=Glue", "TextEdit20=1", "TextEdit19=Glue", "TextEdit19=")
                   Assert.Contains("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   ' 15 is PB-805's price, not the item's 20.
                   Assert.Equal(15D, CDec(Session.Scalar("SELECT price FROM purreturndetail WHERE itemname='Glue'")))
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM purreturndetail WHERE itemname='Glue'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseOrderReportSelectsTheOrdersOfTheSupplierPicked()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.InwardReportToolStripMenuItem, Sub() Picks.AddParty("Reported Seller", "Supplier"))
                   Dim F = Session.Forms.RptPurOrder
                   F.ComboBoxEdit2.Focus()
                   ' Picks.Pick sets SelectedIndex on each entry whose text matches, so a name
                   ' missing from the list leaves the selection as it was.
                   Picks.Pick(F.ComboBoxEdit2, "Reported Seller")
                   F.SimpleButton2.PerformClick()
                   Dim Formula = CStr(CallByName(Part(Session.Forms.RptForm, "CrystalReportViewer1"), "SelectionFormula", CallType.Get))
                   ' The selection formula is read back from the report viewer: it limits the
                   ' report to the company and to the picked supplier.
                   Assert.Contains("{PurBillMain.CompID}=" & GeneralSetting.MyCompanyID, Formula)
                   Assert.Contains("{Purbillmain.suppliername}='Reported Seller'", Formula)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreditSalesReportSelectsTheCashBillsOfSalesWhenSalesIsChosen()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CreditSalesToolStripMenuItem)
                   Dim F = Session.Forms.RptPurCC
                   ' On this report, index 1 of the two radio groups chooses Sales and cash bills,
                   ' as the SalesBillMain formula asserted below shows.
                   F.RadioGroup2.SelectedIndex = 1
                   F.RadioGroup1.SelectedIndex = 1
                   F.SimpleButton2.PerformClick()
                   Dim Formula = CStr(CallByName(Part(Session.Forms.RptForm, "CrystalReportViewer1"), "SelectionFormula", CallType.Get))
                   Assert.Contains("{SalesBillMain.creditcash} ='Cash Bill'", Formula)
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierPaymentPaysAPurchaseBillBillwiseAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PaymentToolStripMenuItem, Sub()
                                                                                  Data("Paid Seller", "P06", "Chalk")
                                                                                  ' An unpaid credit bill of 300 with nothing paid on
                                                                                  ' it (partamt 0), for the billwise payment to
                                                                                  ' settle.
                                                                                  Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, supplierid, ledgerid, suppliername, purbillno, creditcash, subtotal, billamount, partamt, ispaid, compid, year) SELECT 801, @p0, partyid, ledgerid, name, 'PB-801', 'Credit Bill', 300, 300, 0, 'False', compid, @p1 FROM partymast WHERE name='Paid Seller'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                              End Sub)
                   Dim F = Session.Forms.PurPayment
                   ' The party grid must not cover the supplier box it drops from.
                   Assert.False(Entry.Overlap(F.PartyMastQueryDataGridView, F.TextEdit2))
                   ' Payment 0 draws the "Please Type SUPPLIER PAYMENT" message before 300 is
                   ' typed and allocated billwise.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Paid Seller", "TextEdit7=0", "TextEdit7=300", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Assert.Contains("Please Type SUPPLIER PAYMENT..!!", Ui.Shown)
                   ' The question the save asks is answered No, and Answer goes back to Yes for
                   ' every prompt after.
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   ' The payment debits the supplier 300, so what is owed is -300, and PB-801 is
                   ' marked paid.
                   Assert.Equal(-300D, Owed("Paid Seller"))
                   Assert.True(CBool(Session.Scalar("SELECT ispaid FROM purbillmain WHERE purbillno='PB-801'")))
                   Recall(F, F.ToolStripButton5, "customernamecol", "Paid Seller", Format(300D, CompSetModule.CSGenDecNos))
                   Entry.Fill(F, F.GroupControl5, "TextEdit1=123456", "CheckEdit1=[x]")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal("123456", Session.Scalar("SELECT chqddno FROM supplierpayment WHERE suppliername='Paid Seller'"))
                   ' Saving again with a cheque number keeps the balance at -300 rather than
                   ' paying twice.
                   Assert.Equal(-300D, Owed("Paid Seller"))
                   ' The cheque held from the Hold Cheque panel, then released: its bank or cash ledger is credited again.
                   For Each Held In {True, False}
                       ' Opens the Hold Cheque panel; the date range is set to the cheque date so
                       ' that the payment is listed.
                       F.ToolStripButton10.PerformClick()
                       F.RadioGroup1.SelectedIndex = 1
                       F.DateEdit5.DateTime = CDate(Session.Scalar("SELECT chqdddate FROM supplierpayment WHERE suppliername='Paid Seller'"))
                       F.DateEdit6.DateTime = F.DateEdit5.DateTime
                       F.SimpleButton4.PerformClick()
                       ' Each row is stepped through with Enter, and only Paid Seller's row has
                       ' its hold box set to Held.
                       For Each Row As DataGridViewRow In F.DataGridView4.Rows
                           Session.Press(F.DateEdit7, Keys.Enter)
                           If Equals(Row.Cells("customernamecol4").Value, "Paid Seller") Then F.CheckEdit3.Checked = Held
                           Session.Press(F.CheckEdit3, Keys.Enter)
                       Next
                       F.SimpleButton7.PerformClick()
                       ' Held leaves the payment's bank or cash ledger with nothing credited under
                       ' voucher type Payment, and released restores the 300 credit.
                       Assert.Equal(If(Held, 0D, 300D), CDec(Session.Scalar("SELECT COALESCE(SUM(t.credit - t.debit), 0) FROM transdata t JOIN supplierpayment p ON t.ledgerid = p.bankcashledgerid and t.entryrefno = p.entryrefno WHERE p.suppliername='Paid Seller' and t.vouchertype='Payment'")))
                   Next
                   Recall(F, F.ToolStripButton5, "customernamecol", "Paid Seller", Format(300D, CompSetModule.CSGenDecNos))
                   ' Deleting the payment undoes both the ledger posting and the bill's paid
                   ' state, so what is owed, ispaid and partamt return to 0, False and 0.
                   F.ToolStripButton3.PerformClick()
                   Assert.Equal(0D, Owed("Paid Seller"))
                   Assert.False(CBool(Session.Scalar("SELECT ispaid FROM purbillmain WHERE purbillno='PB-801'")))
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM purbillmain WHERE purbillno='PB-801'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierPaymentMovedOntoAnotherBillTakesItsAmountOffTheBillItLeaves()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PaymentToolStripMenuItem, Sub()
                                                                                  SalesTests.Accounts() : Picks.AddParty("Switching Seller", "Supplier")
                                                                                  ' Each entry reads "ref|days before
                                                                                  ' CSLastDate|amount": PB-811 for 300, dated a day
                                                                                  ' earlier, and PB-812 for 200, dated CSLastDate.
                                                                                  For Each Bill In {"811|1|300", "812|0|200"}
                                                                                      Dim B = Bill.Split("|"c)
                                                                                      Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, supplierid, ledgerid, suppliername, purbillno, creditcash, subtotal, billamount, partamt, ispaid, compid, year) SELECT @p2, @p0, partyid, ledgerid, name, @p4, 'Credit Bill', @p3, @p3, 0, 'False', compid, @p1 FROM partymast WHERE name='Switching Seller'", CompSetModule.CSLastDate.AddDays(-CInt(B(1))), CompSetModule.CurAcYear, CInt(B(0)), CDec(B(2)), "PB-" & B(0))
                                                                                  Next
                                                                              End Sub)
                   Dim F = Session.Forms.PurPayment
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Switching Seller", "TextEdit7=300", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   ' The first save's 300 goes to PB-811.
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT partamt FROM purbillmain WHERE purbillno='PB-811'")))
                   Recall(F, F.ToolStripButton5, "customernamecol", "Switching Seller", Format(300D, CompSetModule.CSGenDecNos))
                   Entry.Fill(F, F.CheckEdit1, "TextEdit7=200")
                   ' The current amount of bill 811 is set to 0 in the cell editor, so the 200 now
                   ' paid falls on PB-812.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("curamountcol", Picks.RowOf(F.DataGridView1, "salesbillrefnocol", "811"))
                   F.TextEdit9.Text = "0"
                   Session.Press(F.TextEdit9, Keys.Enter)
                   Entry.Fill(F, F.GroupControl5, "CheckEdit1=[x]")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(200D, CDec(Session.Scalar("SELECT partamt FROM purbillmain WHERE purbillno='PB-812'")))
                   ' Taking the allocation off PB-811 returns its partamt from 300 to 0.
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM purbillmain WHERE purbillno='PB-811'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchasePriceLevelSavesAGroupPriceOfAnItemAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PriceLevelToolStripMenuItem, Sub() SalesTests.Item("G61", "Gum", 12))
                   Dim F = Session.Forms.PurPriceGrp
                   ' With no price group chosen, Enter leaves the grid empty.
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   Assert.Equal(0, F.DataGridView.RowCount)
                   ' The first pass saves 10.00 for Gum under Dealer, and the second finds that
                   ' 10.00 in the grid and changes it to 11.00.
                   For Each Price In {"10.00", "11.00"}
                       Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Dealer")
                       Dim Row = Picks.RowOf(F.DataGridView, "itemnamecol", "Gum")
                       If Price = "11.00" Then Assert.Equal("10.00", F.DataGridView.Item("purpricecol", Row).Value)
                       ' Typed in the price cell's editor, as the user does, then Enter.
                       F.DataGridView.CurrentCell = F.DataGridView.Item("purpricecol", Row)
                       F.TextEdit1.Text = Price
                       Session.Press(F.TextEdit1, Keys.Enter)
                       Entry.Fill(F, F.GroupControl5)
                       F.SimpleButton1.PerformClick()
                       Assert.Equal(CDec(Price), CDec(Session.Scalar("SELECT price FROM purpricegroup WHERE groupname='Dealer' and itemname='Gum'")))
                   Next
                   Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Dealer")
                   F.ToolStripButton5.PerformClick()
                   Assert.Contains("Gum", F.TextBox1.Text)
                   ' Deleting removes every price row of the Dealer group.
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM purpricegroup WHERE groupname='Dealer'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierListShowsASuppliersBalance()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SupplierListsToolStripMenuItem, Sub()
                                                                                        Picks.AddParty("Listed Seller", "Supplier")
                                                                                        ' A 45 credit to the supplier's ledger, which the
                                                                                        ' list shows as its current balance.
                                                                                        Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, vouchertype, vouchername, refno, isselected, partamt) SELECT 802, @p0, 'Cr', ledgername, 0, 45, ledgerid, compid, 'False', @p1, 0, 'Purchase', 'Purchase', '802', 'False', 0 FROM ledgermast WHERE ledgername='Listed Seller'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                                    End Sub)
                   Dim G = Session.Forms.SupplierList.DataGridView1
                   ' The balance cell holds the amount formatted with the company's decimals,
                   ' followed by " Cr".
                   Assert.Equal(Format(45D, CompSetModule.CSGenDecNos) & " Cr", G.Item("CurBalanceCol", Picks.RowOf(G, "SupplierNameCol", "Listed Seller")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierPaymentRecalledAndSavedAgainKeepsItsCashOrBankLedger()
        ' Declared outside the lambdas so that the setup can store the bank ledger's id for the
        ' checks that follow.
        Dim Bank As Integer
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PaymentToolStripMenuItem, Sub()
                                                                                  SalesTests.Accounts() : Picks.AddParty("Banking Seller", "Supplier")
                                                                                  Bank = VoucherTests.Ledger("Zone Payment Bank", "Bank Accounts")
                                                                              End Sub)
                   Dim F = Session.Forms.PurPayment
                   ' A By Total payment from the bank ledger, not from cash.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Banking Seller", "ComboBoxEdit8=Zone Payment Bank", "TextEdit7=200", "ComboBoxEdit2=By Total")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(Bank, Session.Scalar("SELECT bankcashledgerid FROM supplierpayment WHERE suppliername='Banking Seller'"))
                   Recall(F, F.ToolStripButton5, "customernamecol", "Banking Seller", Format(200D, CompSetModule.CSGenDecNos))
                   Entry.Fill(F, F.GroupControl5)
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   ' Recalling and saving again leaves the same bank ledger on the payment.
                   Assert.Equal(Bank, Session.Scalar("SELECT bankcashledgerid FROM supplierpayment WHERE suppliername='Banking Seller'"))
               End Sub)
    End Sub
End Class
