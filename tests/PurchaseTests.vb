Imports easyaccount

''' <summary>Purchase orders, challans, bills, returns, payments and lists (issue 12), each opened from Main.</summary>
Public Class PurchaseTests

    Private Shared Sub Data(ByVal Supplier As String, ByVal Code As String, ByVal ItemName As String)
        SalesTests.Accounts() : SalesTests.Party(Supplier, "Supplier") : SalesTests.Item(Code, ItemName, 20)
    End Sub

    <Fact>
    Public Sub PurchaseOrderSavesAnOrderAndRefusesAnEmptyPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseOrderToolStripMenuItem, Sub() Data("Order Seller", "P01", "Pencil"))
                   Dim F = Session.Forms.PurchaseOrder
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Order Seller", "TextEdit19=Pencil", "TextEdit20=5", "TextEdit22=", "TextEdit22=20", "TextEdit19=")
                   Assert.Contains("Please Type Pencil PRICE..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT amount FROM purorderdetail WHERE itemname='Pencil'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseDCSavesADirectChallanAndRefusesAnEmptyChallanNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseDCMenuItem, Sub() Data("DC Seller", "P02", "Scale"))
                   Dim F = Session.Forms.PurchaseDC
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Seller", "TextEdit7=", "TextEdit7=PDC-1", "ComboBoxEdit6=Direct DC", "TextEdit19=Scale", "TextEdit20=5", "TextEdit22=20", "TextEdit19=")
                   Assert.Contains("Please Type PURCHASE DELIVERY CHALLAN NO..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal("DC Seller", Session.Scalar("SELECT suppliername FROM purdcmain WHERE dcno='PDC-1'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseBillSavesACreditBillPostsItAndRefusesAnEmptySupplierBillNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseBillToolStripMenuItem, Sub() Data("Bill Seller", "P03", "Ruler"))
                   Dim F = Entry.Opened(Of PurchaseBill)()
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Bill Seller", "TextEdit26=", "TextEdit26=SB-9", "TextEdit14=100", "TextEdit19=Ruler", "TextEdit20=5", "TextEdit22=20", "TextEdit19=")
                   Assert.Contains("Please Type SUPPLIER BILL NUMBER..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal("Credit Bill", Session.Scalar("SELECT creditcash FROM purbillmain WHERE purbillno='SB-9'"))
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE ledgername='Bill Seller' and vouchertype='Purchase'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CashPurchaseBillPaysFromCashAndRefusesABillAmountThatDiffers()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem26, Sub() Data("Cash Seller", "P04", "Stapler"))
                   Dim F = Entry.Opened(Of PurchaseBillCash)()
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Cash Seller", "TextEdit26=CB-4", "TextEdit19=Stapler", "TextEdit20=5", "TextEdit22=20", "TextEdit19=")
                   F.TextEdit10.Text = "90.00"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Verify BILL AMOUNT..!!", Ui.Shown)
                   F.TextEdit10.Text = "100.00"
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal("Cash Bill", Session.Scalar("SELECT creditcash FROM purbillmain WHERE purbillno='CB-4'"))
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE ledgername='Cash' and vouchertype='Purchase' and credit=100")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseReturnSavesAReturnOfAnItem()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseReturnToolStripMenuItem, Sub() Data("Return Seller", "P05", "Glue"))
                   Dim F = Session.Forms.PurchaseReturn
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Return Seller", "TextEdit19=Glue", "TextEdit20=1", "TextEdit22=20", "TextEdit19=")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(20D, CDec(Session.Scalar("SELECT billamount FROM purreturnmain WHERE suppliername='Return Seller'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierPaymentPaysAPurchaseBillBillwise()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PaymentToolStripMenuItem, Sub()
                                                                                  Data("Paid Seller", "P06", "Chalk")
                                                                                  Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, supplierid, ledgerid, suppliername, purbillno, creditcash, billamount, partamt, ispaid, compid, year) SELECT 801, @p0, partyid, ledgerid, name, 'PB-801', 'Credit Bill', 300, 0, 'False', compid, @p1 FROM partymast WHERE name='Paid Seller'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                              End Sub)
                   Dim F = Session.Forms.PurPayment
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Paid Seller", "TextEdit7=300", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Ui.Answer = "No"
                   F.SimpleButton3.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT paymentamt FROM supplierpayment WHERE suppliername='Paid Seller'")))
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE ledgername='Paid Seller' and vouchertype='Payment'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchasePriceLevelSavesAGroupPriceOfAnItem()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PriceLevelToolStripMenuItem, Sub() SalesTests.Item("G61", "Gum", 12))
                   Dim F = Session.Forms.PurPriceGrp
                   Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Dealer")
                   F.DataGridView.Item("purpricecol", Picks.RowOf(F.DataGridView, "itemnamecol", "Gum")).Value = "10.00"
                   Entry.Fill(F, F.GroupControl5)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT price FROM purpricegroup WHERE groupname='Dealer' and itemname='Gum'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierListShowsASuppliersBalance()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SupplierListsToolStripMenuItem, Sub()
                                                                                        SalesTests.Party("Listed Seller", "Supplier")
                                                                                        Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, vouchertype, vouchername, refno, isselected, partamt) SELECT 802, @p0, 'Cr', ledgername, 0, 45, ledgerid, compid, 'False', @p1, 0, 'Purchase', 'Purchase', '802', 'False', 0 FROM ledgermast WHERE ledgername='Listed Seller'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                                    End Sub)
                   Dim G = Session.Forms.SupplierList.DataGridView1
                   Assert.Equal(Format(45D, CompSetModule.CSGenDecNos) & " Cr", G.Item("CurBalanceCol", Picks.RowOf(G, "SupplierNameCol", "Listed Seller")).Value)
               End Sub)
    End Sub
End Class
