' Drives the sales, pricing and report screens end to end against the database. Each test opens a
' screen through MasterTests.Open from a menu item, passing setup code that writes ledgers,
' parties, items and bills straight into the tables. The test then types into the form's controls
' and checks three things: the rows the form saved, the messages it raised and the report formulas
' or printed text it produced. Accounts and TaxLedger create their ledgers only when they are
' missing, so every test can call them. Tests that change shared rows put them back in Finally
' blocks so later tests see the stored state. These shared rows are the print format, active cash
' and bank ledgers, voucher types and an agent ledger.
Imports easyaccount

''' <summary>Quotations, orders, challans, returns, receipts, customers, price lists and sales reports, each opened from Main.</summary>
Public Class SalesTests

    ''' <summary>The ledgers the bills post to, each made once as Ledger Master makes it.</summary>
    Friend Shared Sub Accounts()
        ' Each entry is "ledger name|group", split on the pipe into the name used for lookup and
        ' the group it is created under.
        For Each A In {"Sales Account|Sales Account", "Purchase Account|Purchase Account", "Sales Return|Sales Return", "Purchase Return|Purchase Return", "Cash|Cash on Hand"}
            Dim P = A.Split("|"c)
            ' The count is by name within the current company. A second call therefore finds each
            ' ledger and creates nothing, which keeps one ledger per name however many tests call
            ' this.
            If Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername=@p0 and compid=@p1", P(0), GeneralSetting.MyCompanyID) = 0 Then VoucherTests.Ledger(P(0), P(1))
        Next
    End Sub

    ''' <summary>An item in single units with its rates and VAT, as Item Master saves it.</summary>
    Friend Shared Sub Item(ByVal Code As String, ByVal Name As String, ByVal Rate As Decimal, Optional ByVal Vat As Decimal = 0)
        ' OUTPUT INSERTED.itemid hands the new id back through Scalar. Rate fills the purchase
        ' rate, sales rate and MRP alike, since @p2 appears three times. Every unit is 'Nos' with
        ' a unit count of 1, curstock starts at 100 and Vat goes to vatper. Nothing checks for an
        ' existing code, so each call adds another item, and the tests give distinct codes.
        Dim ID = Session.Scalar("INSERT INTO itemmaster (itemname, itemcode, itemno, description, unit, purchaserate, salesrate, purper, salesper, mrpper, commoditycode, stock, stockvalue, puralertqty, manufacturer, mrp, damageqty, active, commissionsale, compid, mainunit, innerunit, unitnos, decimal, unittype, dutytype, vatper, year, isexcisestock, curstock, curstockval, iskit, isupdate, curdamagestock, curdamageval, compname, disper, isserviceitem, localname) OUTPUT INSERTED.itemid VALUES (@p0, @p1, '', '', 'Nos', @p2, @p2, 'Nos', 'Nos', 'Nos', '', 0, 0, 0, '', @p2, 0, 'True', 'False', @p3, 'Nos', 'Nos', 1, 0, 'Single', 'VAT', @p5, @p4, 'False', 100, 0, 'False', 'True', 0, 0, '', 0, 'False', '')",
                       Name, Code, Rate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, Vat)
        ' The year row gives the same opening stock of 100 for the current accounting year. The
        ' challan test's stock label of 94 counts down from this 100.
        Session.Scalar("INSERT INTO itemmasteryear (itemid, year, opstock, opdamagestock, compid) VALUES (@p0, @p1, 100, 0, @p2)", ID, CompSetModule.CurAcYear, GeneralSetting.MyCompanyID)
    End Sub

    ''' <summary>Runs the steps with the company's print format at Dos Print in this text layout, as Company Settings and the general options store them, then puts both back.</summary>
    Friend Shared Sub DosPrint(ByVal Layout As Integer, ByVal Steps As Action)
        ' Both earlier values are read before anything changes, so the Finally block can write
        ' them back. The company row is chosen by the name 'Demo Company'.
        Dim Format = Session.Scalar("SELECT printformat FROM compmast WHERE compname='Demo Company'"), Was = Session.Scalar("SELECT dosprintno FROM genoptions")
        ' genoptions is updated with no WHERE clause, so every row in it takes the layout number.
        Session.Scalar("UPDATE compmast SET printformat='Dos Print' WHERE compname='Demo Company'") : Session.Scalar("UPDATE genoptions SET dosprintno=@p0", Layout)
        Try
            ' Whatever Steps throws still passes through the Finally block below before it reaches
            ' the test.
            Steps()
        Finally
            ' Writes back the format and layout read at the start, whether Steps passed or failed,
            ' so tests run afterwards print in the stored format.
            Session.Scalar("UPDATE compmast SET printformat=@p0 WHERE compname='Demo Company'", Format) : Session.Scalar("UPDATE genoptions SET dosprintno=@p0", Was)
        End Try
    End Sub

    ''' <summary>A 5% output VAT ledger among Duties &amp; Taxes, which the sales entries add for an item of 5% VAT.</summary>
    Friend Shared Sub TaxLedger()
        ' The check is by name alone, with no company filter, so any existing 'Output VAT 5' row
        ' stops the setup.
        If Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername='Output VAT 5'") > 0 Then Exit Sub
        ' VoucherTests.Ledger creates the ledger under Duties & Taxes, and the id it returns picks
        ' the row that is then marked as a 5% VAT sales tax on total sales. The quotation, order
        ' and return tests rely on this ledger for the VAT lines and postings they assert.
        Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=5, dutytaxtype='VAT', dtissalestax='True', calcmethod='On Total Sales', indirectaffect='False' WHERE ledgerid=@p0", VoucherTests.Ledger("Output VAT 5", "Duties & Taxes"))
    End Sub

    ''' <summary>A control of a form by its name.</summary>
    Private Shared Function Member(ByVal Owner As Object, ByVal Name As String) As Object
        ' Reads the named instance property, public or not, from Owner. The report theory uses
        ' this to reach menu items, buttons and date boxes known only by strings. For a name with
        ' no such property, GetProperty gives Nothing and the GetValue call fails.
        Return Owner.GetType().GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(Owner)
    End Function

    ''' <summary>
    ''' Totals one transdata column over every row of the named ledger, with no company, year or
    ''' voucher filter, so it counts every posting made under that name.
    ''' </summary>
    Private Shared Function Posted(ByVal Ledger As String, ByVal Column As String) As Decimal
        ' The column name is joined into the SQL text, while the ledger name goes as a parameter.
        ' COALESCE turns the NULL sum of no rows into 0, which is how the delete checks read 0
        ' after a voucher is removed.
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(" & Column & "), 0) FROM transdata WHERE ledgername=@p0", Ledger))
    End Function

    ''' <summary>Yes on the form's save question, then No to printing, which starts a new entry.</summary>
    Private Shared Sub Save(ByVal Yes As DevExpress.XtraEditors.SimpleButton)
        Ui.Shown.Clear()
        Ui.Answer = "No"
        Yes.PerformClick()
        Ui.Answer = "Yes"
        ' The test stops here unless some recorded message begins with "Saved Successfully", so a
        ' save refused by the form's own checks fails at once rather than in a later database
        ' read.
        Assert.Contains(Ui.Shown, Function(Box) Box.StartsWith("Saved Successfully"))
    End Sub

    ''' <summary>The form's list of entries (its View button), and the entry of that id recalled with Enter on its row.</summary>
    Private Shared Sub Recall(ByVal View As ToolStripButton, ByVal List As DataGridView, ByVal IDCol As String, ByVal ID As Object)
        ' The View button fills the list grid that the next line searches for the id.
        View.PerformClick()
        ' Picks.RowOf finds the row holding ID in IDCol, and its first visible cell is made
        ' current. A DataGridView refuses an invisible cell as its current cell, so a hidden id
        ' column cannot be used here.
        List.CurrentCell = List.Rows(Picks.RowOf(List, IDCol, ID)).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' Enter on the chosen row loads that entry back into the form, so the caller can edit,
        ' print or delete it.
        Session.Press(List, Keys.Enter)
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub CustomerQuotationAddsTheItemsTaxAndIsSavedRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerQuotationToolStripMenuItem, Sub()
                                                                                            ' The setup seeds the posting ledgers, a customer,
                                                                                            ' an item of rate 10 with 5% VAT and the Output VAT
                                                                                            ' 5 ledger that the 5% rate calls for.
                                                                                            Accounts() : Picks.AddParty("Quote Buyer", "Customer") : Item("Q01", "Quoted Pen", 10, 5) : TaxLedger()
                                                                                        End Sub)
                   Dim F = Session.Forms.SalesQuote
                   ' The number the form offers on opening is kept. It is typed back after the
                   ' blank-number check and again later to recall the saved quotation.
                   Dim No = F.TextEdit26.Text
                   ' The number is cleared first to draw the refusal asserted next, then retyped.
                   ' The line is 5 Quoted Pens at 12, a subtotal of 60 on which 5% VAT is 3.
                   Entry.Fill(F, F.GroupControl5, "TextEdit26=", "TextEdit26=" & No, "TextEdit2=Quote Buyer", "TextEdit19=Quoted Pen", "TextEdit20=5", "TextEdit22=12", "TextEdit19=")
                   Assert.Contains("Please Type PROFORMA INVOICE NUMBER..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT salesbillid FROM salespromain WHERE customername='Quote Buyer'")
                   ' 60 for the pens plus 3 of VAT gives the 63 bill amount.
                   Assert.Equal(63D, CDec(Session.Scalar("SELECT billamount FROM salespromain WHERE salesbillid=@p0", ID)))
                   ' The VAT ledger has its own row in salesprosub holding the 3, which shows the
                   ' item's 5% rate brought the Output VAT 5 ledger into the quotation.
                   Assert.Equal(3D, CDec(Session.Scalar("SELECT amount FROM salesprosub WHERE salesbillid=@p0 and ledgername='Output VAT 5'", ID)))
                   F.TextEdit26.Text = No
                   ' Enter on the saved number reloads the quotation, and the customer name coming
                   ' back is the proof.
                   Session.Press(F.TextEdit26, Keys.Enter)
                   Assert.Equal("Quote Buyer", F.TextEdit2.Text)
                   ' The quantity is changed to 6. Six at 12 is 72 and 5% of that is 3.6, so the
                   ' asserted 76 matches 75.6 taken to a whole amount.
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Quoted Pen", "TextEdit20=6", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Assert.Equal(76D, CDec(Session.Scalar("SELECT billamount FROM salespromain WHERE salesbillid=@p0", ID)))
                   F.TextEdit26.Text = No
                   Session.Press(F.TextEdit26, Keys.Enter)
                   F.ToolStripButton5.PerformClick()
                   ' Printing opens RptForm, and the report's SalesBillID parameter must be this
                   ' quotation's id.
                   Assert.Equal(ID, CType(Session.Forms.RptForm.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ParameterValues("SalesBillID"))
                   F.ToolStripButton2.PerformClick()
                   ' Deleting the recalled quotation leaves no detail rows under its id.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM salesprodetail WHERE salesbillid=@p0", ID))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerQuotationRefusesAnEmptyAgentCommissionAmountAndSavesTheOneWorkedOut()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerQuotationToolStripMenuItem, Sub()
                                                                                            ' Quote Agent is made under the Agents group so the
                                                                                            ' agent combo can list it. The Finally block below
                                                                                            ' deactivates it again.
                                                                                            Accounts() : Picks.AddParty("Agent Quote Buyer", "Customer") : Item("Q02", "Quoted Ink", 50) : Picks.GroupLedger("Quote Agent", "Agents")
                                                                                        End Sub)
                   Dim F = Session.Forms.SalesQuote
                   Try
                       ' Two Quoted Inks at 50 make a bill of 100. With Quote Agent picked and 2
                       ' typed in TextEdit15, the commission amount box is emptied to draw the
                       ' refusal.
                       Entry.Fill(F, F.GroupControl5, "TextEdit2=Agent Quote Buyer", "TextEdit19=Quoted Ink", "TextEdit20=2", "TextEdit22=50", "TextEdit19=", "ComboBoxEdit12=Quote Agent", "TextEdit15=2", "TextEdit16=")
                       Assert.Contains("Please Type AGENT COMMISSION AMOUNT..!!", Ui.Shown)
                       Save(F.SimpleButton1)
                       ' agentamt holds 2, which is 2% of the 100 bill. The amount is the one the
                       ' form worked out, not the blank it refused.
                       Assert.Equal(2D, CDec(Session.Scalar("SELECT agentamt FROM salespromain WHERE customername='Agent Quote Buyer'")))
                   Finally
                       ' The agent lists of other tests' entries stay empty.
                       Session.Scalar("UPDATE ledgermast SET active='False' WHERE ledgername='Quote Agent'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerQuotationTakesTheItemsPriceFromThePriceListChosen()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerQuotationToolStripMenuItem, Sub()
                                                                                            Accounts() : Picks.AddParty("List Buyer", "Customer") : Item("Q03", "Listed Pen", 10)
                                                                                            ' Lists 1 and 2 each get Listed Pen at 10 plus the
                                                                                            ' list number (11 and 12). The item id, name and
                                                                                            ' company are copied from itemmaster.
                                                                                            For Each L In {1, 2}
                                                                                                Session.Scalar("INSERT INTO pricelist (pricelistno, itemid, itemname, price, compid) SELECT @p0, itemid, itemname, @p1, compid FROM itemmaster WHERE itemname='Listed Pen'", L, 10 + L)
                                                                                            Next
                                                                                        End Sub)
                   Dim F = Session.Forms.SalesQuote
                   ' List 2 is chosen before the customer and item. The expected price is
                   ' therefore 12, not the item's own rate of 10 or list 1's 11.
                   Picks.Pick(F.ComboBoxEdit19, "2")
                   Entry.Fill(F, F.DGVItemMaster, "TextEdit2=List Buyer")
                   ' Enter leaves TextEdit18, the item name is typed, and Down moves into the item
                   ' lookup grid, where Enter adds the item as the first line.
                   Session.Press(F.TextEdit18, Keys.Enter)
                   F.TextEdit19.Text = "Listed Pen"
                   Session.Press(F.TextEdit19, Keys.Down)
                   Session.Press(F.DGVItemMaster, Keys.Enter)
                   ' The first line's price comes from list 2.
                   Assert.Equal(12D, CDec(F.DataGridView1.Item("pricecol", 0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderEstimateRefusesAnEmptyCustomerAndIsSavedWithTaxRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderEstimateToolStripMenuItem, Sub()
                                                                                        Accounts() : Picks.AddParty("Order Buyer", "Customer") : Item("E01", "Eraser", 5, 5) : TaxLedger()
                                                                                        ' PayrollTests.AddEmployee returns the new empid.
                                                                                        ' Setting emptype to Sales Executive lets Order Rep
                                                                                        ' be picked in ComboBoxEdit7 below.
                                                                                        Session.Scalar("UPDATE empmaster SET emptype='Sales Executive' WHERE empid=@p0", PayrollTests.AddEmployee("Order Rep", 92))
                                                                                    End Sub)
                   Dim F = Session.Forms.SalesOrder
                   ' The customer is blanked first for the refusal, then set to Order Buyer. Four
                   ' Erasers at 5 make 20, and 5% VAT adds 1.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=", "TextEdit2=Order Buyer", "TextEdit19=Eraser", "TextEdit20=4", "TextEdit22=5", "TextEdit19=", "ComboBoxEdit7=Order Rep")
                   Assert.Contains("Please Select CUSTOMER NAME..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT salesordid FROM salesordermain WHERE customername='Order Buyer'")
                   ' 20 for the erasers plus 1 of VAT gives 21.
                   Assert.Equal(21D, CDec(Session.Scalar("SELECT salesorderamount FROM salesordermain WHERE salesordid=@p0", ID)))
                   ' salesexid stores the picked employee's empid, looked up here by name.
                   Assert.Equal(Session.Scalar("SELECT empid FROM empmaster WHERE empname='Order Rep'"), Session.Scalar("SELECT salesexid FROM salesordermain WHERE salesordid=@p0", ID))
                   Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", ID)
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Eraser", "TextEdit20=6", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' qty reads 6, not 10, so the edit replaces the line's quantity rather than
                   ' adding to it.
                   Assert.Equal(6D, CDec(Session.Scalar("SELECT qty FROM salesorderdetail WHERE salesordid=@p0", ID)))
                   ' Six erasers at 5 are 30 before tax. The stored 31 is that subtotal with the
                   ' VAT as the form totals it.
                   Assert.Equal(31D, CDec(Session.Scalar("SELECT salesorderamount FROM salesordermain WHERE salesordid=@p0", ID)))
                   Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", ID)
                   F.ToolStripButton5.PerformClick()
                   ' Printing sets a selection formula that names this order's SalesOrdID.
                   Assert.Contains("{SalesOrderMain.SalesOrdID}=" & ID.ToString(), Session.Forms.RptForm.CrystalReportViewer1.SelectionFormula)
                   F.ToolStripButton2.PerformClick()
                   ' Deleting removes the main row, not only its lines.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM salesordermain WHERE salesordid=@p0", ID))
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderEstimateForANewNameAfterAPickedCustomerGoesToCashAndTakesABlankDiscountAsNone()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderEstimateToolStripMenuItem, Sub()
                                                                                        ' Known Buyer exists as a customer so it can be
                                                                                        ' picked first, while Walk In Buyer is never created
                                                                                        ' as a party.
                                                                                        Accounts() : Picks.AddParty("Known Buyer", "Customer") : Item("E02", "Set Square", 5)
                                                                                    End Sub)
                   Dim F = Session.Forms.SalesOrder
                   F.TextEdit2.Text = "Known Buyer"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   ' Focus goes back to the name box after Known Buyer was taken with Enter, so
                   ' the new name typed next replaces a name already picked.
                   F.TextEdit2.Focus()
                   ' Four Set Squares at 5 carry no VAT. The discount box is emptied, and the 20
                   ' asserted below shows the empty discount counts as nothing off.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Walk In Buyer", "TextEdit19=Set Square", "TextEdit20=4", "TextEdit22=5", "TextEdit23=", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Assert.Equal(20D, CDec(Session.Scalar("SELECT salesorderamount FROM salesordermain WHERE customername='Walk In Buyer'")))
                   ' The order's ledger is followed through ledgermast to grpmast. Its subgroup
                   ' must be Cash on Hand, so the unknown name went to cash rather than to the
                   ' customer picked before it.
                   Assert.Equal("Cash on Hand", Session.Scalar("SELECT g.subgroup FROM salesordermain s INNER JOIN ledgermast l ON l.ledgerid=s.ledgerid INNER JOIN grpmast g ON g.groupid=l.groupid WHERE s.customername='Walk In Buyer'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryChallanRefusesAnEmptyChallanNumberTakesStockOutAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DeliveryChallanToolStripMenuItem, Sub()
                                                                                          Accounts() : Picks.AddParty("DC Buyer", "Customer") : Item("D01", "Duster", 8)
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of SalesDC)()
                   ' The challan number is blanked for the refusal, then given as SDC-1. The
                   ' challan is a Direct DC with PO 12 and 6 Dusters at 8.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Buyer", "TextEdit7=", "TextEdit7=SDC-1", "ComboBoxEdit6=Direct DC", "TextEdit1=PO 12", "TextEdit19=Duster", "TextEdit20=6", "TextEdit22=8", "TextEdit19=")
                   Assert.Contains("Please Type Sales DELIVERY CHALLAN NO..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT salesdcid FROM salesdcmain WHERE dcno='SDC-1'")
                   ' The PO typed in TextEdit1 is stored in ponos.
                   Assert.Equal("PO 12", Session.Scalar("SELECT ponos FROM salesdcmain WHERE salesdcid=@p0", ID))
                   Recall(F.ToolStripButton4, F.DataGridView3, "purdcidcol", ID)
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Duster", "TextEdit20=7", "TextEdit19=")
                   ' The item started with 100 in stock and the saved challan takes out 6. The
                   ' label reads 94 while the line is being changed to 7, so it is net of the
                   ' saved challan, not of the quantity being typed.
                   Assert.Equal(" Duster : 94 Nos ", F.LabelControl29.Text)
                   Save(F.SimpleButton1)
                   ' After saving, the line holds 7, which shows the edit replaced the quantity.
                   Assert.Equal(7D, CDec(Session.Scalar("SELECT qty FROM salesdcsub WHERE salesdcid=@p0", ID)))
                   Recall(F.ToolStripButton4, F.DataGridView3, "purdcidcol", ID)
                   F.ToolStripButton5.PerformClick()
                   ' Printing sets a selection formula that names this challan's SalesDCID.
                   Assert.Contains("{salesdcmain.SalesDCID}=" & ID.ToString(), Session.Forms.RptForm.CrystalReportViewer1.SelectionFormula)
                   F.ToolStripButton2.PerformClick()
                   ' Deleting leaves no lines under the challan's id.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM salesdcsub WHERE salesdcid=@p0", ID))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryChallanFoundByItsNumberAndRenumberedKeepsOnlyItsLinesUnderTheNewNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DeliveryChallanToolStripMenuItem, Sub()
                                                                                          Accounts() : Picks.AddParty("DC Renumberer", "Customer") : Item("D03", "Broom", 8)
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of SalesDC)()
                   ' Challan SDC-4 is saved with 3 Brooms at 8, and its id is read back by number
                   ' below.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Renumberer", "TextEdit7=SDC-4", "ComboBoxEdit6=Direct DC", "TextEdit1=PO 14", "TextEdit19=Broom", "TextEdit20=3", "TextEdit22=8", "TextEdit19=")
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT salesdcid FROM salesdcmain WHERE dcno='SDC-4'")
                   ' The number typed in the customer's challan box finds the challan; a new number then renames it.
                   F.TextEdit2.Focus() : F.TextEdit2.Text = "DC Renumberer" : Session.Press(F.TextEdit2, Keys.Enter)
                   ' Enter on SDC-4 in the challan number box loads the challan found by that
                   ' number.
                   F.TextEdit7.Text = "SDC-4" : Session.Press(F.TextEdit7, Keys.Enter)
                   ' Giving SDC-5 as the number, with the challan loaded, renames it rather than
                   ' starting a new one.
                   F.TextEdit7.Focus() : F.TextEdit7.Text = "SDC-5" : Session.Press(F.TextEdit7, Keys.Enter)
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Broom", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' Exactly one line stays under the id, so renumbering and saving did not copy
                   ' the lines.
                   Assert.Equal(1, Session.Scalar("SELECT COUNT(*) FROM salesdcsub WHERE salesdcid=@p0", ID))
                   ' The line's own dcno follows the challan's new number.
                   Assert.Equal("SDC-5", Session.Scalar("SELECT dcno FROM salesdcsub WHERE salesdcid=@p0", ID))
                   ' Found again, given another number and deleted: the challan goes, not only its stock.
                   F.TextEdit2.Focus() : F.TextEdit2.Text = "DC Renumberer" : Session.Press(F.TextEdit2, Keys.Enter)
                   ' The challan is found under SDC-5, the number it was given last.
                   F.TextEdit7.Text = "SDC-5" : Session.Press(F.TextEdit7, Keys.Enter)
                   F.TextEdit7.Focus() : F.TextEdit7.Text = "SDC-6" : Session.Press(F.TextEdit7, Keys.Enter)
                   F.ToolStripButton2.PerformClick()
                   ' After the rename to SDC-6 and the delete, no main row is left under the id.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM salesdcmain WHERE salesdcid=@p0", ID))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryChallanMadeAfterADeleteIsRecalledFromTheListWithItsLinesAndTheListPrintsEveryRow()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DeliveryChallanToolStripMenuItem, Sub()
                                                                                          Accounts() : Picks.AddParty("DC Taker", "Customer") : Item("D02", "Mop", 8)
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of SalesDC)()
                   ' Two challans are made in turn. Each is recalled from the list by its id after
                   ' saving, and its first line must show Mop.
                   For Each No In {"SDC-2", "SDC-3"}
                       Entry.Fill(F, F.GroupControl5, "TextEdit2=DC Taker", "TextEdit7=" & No, "ComboBoxEdit6=Direct DC", "TextEdit1=PO 13", "TextEdit19=Mop", "TextEdit20=2", "TextEdit22=8", "TextEdit19=")
                       Save(F.SimpleButton1)
                       Dim ID = Session.Scalar("SELECT salesdcid FROM salesdcmain WHERE dcno=@p0", No)
                       Recall(F.ToolStripButton4, F.DataGridView3, "purdcidcol", ID)
                       Assert.Equal("Mop", F.DataGridView1.Item("itemnamecol", 0).Value)
                       ' Only SDC-2 is deleted, so SDC-3 is made after a delete, and its recall
                       ' must still bring back its lines.
                       If No = "SDC-2" Then F.ToolStripButton2.PerformClick()
                   Next
                   ' Filler rows are added until the list holds 48, each with "Row" and its number
                   ' in the second column. When the list already has 48 or more, the loop adds
                   ' none.
                   For n = F.DataGridView3.RowCount + 1 To 48
                       F.DataGridView3.Rows.Add("", "Row" & n)
                   Next
                   F.ToolStripButton7.PerformClick()
                   ' Row48 appears in the text TextBox1 receives from printing the list, so the
                   ' last row is printed too.
                   Assert.Contains("Row48", F.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptRefusesAnEmptyAmountTakesABillwisePaymentIntoCashAndIsRecalledPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Picks.AddParty("Paying Buyer", "Customer")
                                                                            ' Inserts credit bill 901 of 500 for Paying Buyer,
                                                                            ' with nothing paid and not marked paid. It is dated
                                                                            ' the company's last date in the current year, and
                                                                            ' the customer and ledger ids are copied from
                                                                            ' partymast.
                                                                            Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, partamt, ispaymentrecd, isotherbill, iscancelled, compid, year, salesmanname, salesmanempid) SELECT 901, @p0, partyid, ledgerid, name, 'Credit Bill', 500, 0, 'False', 'False', 'False', compid, @p1, '', 0 FROM partymast WHERE name='Paying Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   Assert.False(Entry.Overlap(F.PartyMastQueryDataGridView, F.TextEdit2))
                   ' The amount is blanked for the refusal, then set to 500 to be taken against
                   ' bills, with CheckEdit1 ticked.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Paying Buyer", "TextEdit7=", "TextEdit7=500", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Assert.Contains("Please Type CUSTOMER PAYMENT..!!", Ui.Shown)
                   Save(F.SimpleButton3)
                   ' The receipt credits the party's ledger with the full 500.
                   Assert.Equal(500D, Posted("Paying Buyer", "credit"))
                   ' A receipt equal to the bill marks the bill as paid.
                   Assert.Equal(True, Session.Scalar("SELECT ispaymentrecd FROM salesbillmain WHERE customername='Paying Buyer'"))
                   Dim ID = Session.Scalar("SELECT receiptid FROM custreceipt WHERE customername='Paying Buyer'")
                   Recall(F.ToolStripButton5, F.DataGridView3, "receiptidcol", ID)
                   F.ToolStripButton2.PerformClick()
                   ' The printed receipt names the party in capitals after "RECEIVED FROM :".
                   Assert.Contains("RECEIVED FROM : PAYING BUYER", F.TextBox2.Text)
                   F.ToolStripButton3.PerformClick()
                   ' After ToolStripButton3 deletes the receipt, the credit, the paid flag and the
                   ' part amount all return to their state before the receipt.
                   Assert.Equal(0D, Posted("Paying Buyer", "credit"))
                   Assert.Equal(False, Session.Scalar("SELECT ispaymentrecd FROM salesbillmain WHERE customername='Paying Buyer'"))
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM salesbillmain WHERE customername='Paying Buyer'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptMovedOntoAnotherBillTakesItsAmountOffTheBillItLeaves()
        ' These are declared outside the run, so the ids set in the setup lambda are still
        ' readable in the test body.
        Dim Left As Object = Nothing, Taken As Object = Nothing
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Picks.AddParty("Switching Buyer", "Customer")
                                                                            Dim Bill = "INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, partamt, ispaymentrecd, isotherbill, iscancelled, compid, year, salesmanname, salesmanempid) OUTPUT INSERTED.salesbillid SELECT @p2, @p0, partyid, ledgerid, name, 'Credit Bill', @p3, 0, 'False', 'False', 'False', compid, @p1, '', 0 FROM partymast WHERE name='Switching Buyer'"
                                                                            ' Bill 911 of 300 is dated one day before the last
                                                                            ' date, and bill 912 of 200 on the last date. OUTPUT
                                                                            ' returns each new id.
                                                                            Left = Session.Scalar(Bill, CompSetModule.CSLastDate.AddDays(-1), CompSetModule.CurAcYear, 911, 300)
                                                                            Taken = Session.Scalar(Bill, CompSetModule.CSLastDate, CompSetModule.CurAcYear, 912, 200)
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Switching Buyer", "TextEdit7=300", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Save(F.SimpleButton3)
                   ' The 300 received against bills lands on the earlier bill, Left, whose partamt
                   ' becomes 300.
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT partamt FROM salesbillmain WHERE salesbillid=@p0", Left)))
                   Recall(F.ToolStripButton5, F.DataGridView3, "receiptidcol", Session.Scalar("SELECT receiptid FROM custreceipt WHERE customername='Switching Buyer'"))
                   ' After the receipt is recalled, its amount is lowered to 200.
                   Entry.Fill(F, F.CheckEdit1, "TextEdit7=200")
                   ' Left's current amount cell is made current and set to 0 through TextEdit9
                   ' with Enter.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("curamountcol", Picks.RowOf(F.DataGridView1, "salesbillidcol", Left))
                   F.TextEdit9.Text = "0"
                   Session.Press(F.TextEdit9, Keys.Enter)
                   Entry.Fill(F, F.GroupControl5, "CheckEdit1=[x]")
                   Save(F.SimpleButton3)
                   ' Taken now carries the 200.
                   Assert.Equal(200D, CDec(Session.Scalar("SELECT partamt FROM salesbillmain WHERE salesbillid=@p0", Taken)))
                   ' Left is back to 0, so the amount the receipt moved off that bill was taken
                   ' away from it.
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM salesbillmain WHERE salesbillid=@p0", Left)))
               End Sub)
    End Sub

    ''' <summary>Customer receipt opened while the company's cash and bank ledgers are all inactive warns that none is found.</summary>
    <Fact>
    Public Sub CustomerReceiptWarnsOfNoCashOrBankLedgerWhileTheCompanysCashLedgerIsInactive()
        ' Holds the ids of the ledgers deactivated below. It is declared outside the run so the
        ' Finally block can reactivate them even when the run fails.
        Dim Idle As New List(Of Object)
        Try
            Ui.Run(Sub()
                       MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                                VoucherTests.CashLedger()
                                                                                Do
                                                                                    ' Each pass takes one still-active ledger of the
                                                                                    ' company whose group subgroup is Bank Accounts or
                                                                                    ' Cash on Hand.
                                                                                    Dim ID = Session.Scalar("SELECT TOP 1 ledgermast.ledgerid FROM ledgermast INNER JOIN grpmast ON grpmast.groupid = ledgermast.groupid WHERE grpmast.subgroup IN ('Bank Accounts', 'Cash on Hand') AND ledgermast.active = 'True' AND ledgermast.compid = @p0", GeneralSetting.MyCompanyID)
                                                                                    ' Once none is left, Scalar gives Nothing and the
                                                                                    ' loop ends.
                                                                                    If ID Is Nothing Then Exit Do
                                                                                    Idle.Add(ID)
                                                                                    ' The ledger just found is deactivated, so the next
                                                                                    ' pass finds a different one.
                                                                                    Session.Scalar("UPDATE ledgermast SET active = 'False' WHERE ledgerid = @p0", ID)
                                                                                Loop
                                                                            End Sub)
                       ' With no cash or bank ledger active, opening the receipt raises this
                       ' warning.
                       Assert.Contains("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", Ui.Shown)
                   End Sub)
        Finally
            ' Every ledger deactivated above is made active again, also when the assertion failed.
            For Each ID In Idle
                Session.Scalar("UPDATE ledgermast SET active = 'True' WHERE ledgerid = @p0", ID)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CustomerListShowsACustomersBalance()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerListToolStripMenuItem, Sub()
                                                                                       Picks.AddParty("Listed Buyer", "Customer")
                                                                                       ' Posts a 75 debit for the customer's ledger as a
                                                                                       ' Sales voucher with reference 902 on the company's
                                                                                       ' last date.
                                                                                       Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, vouchertype, vouchername, refno, isselected, partamt) SELECT 902, @p0, 'Dr', ledgername, 75, 0, ledgerid, compid, 'False', @p1, 0, 'Sales', 'Sales', '902', 'False', 0 FROM ledgermast WHERE ledgername='Listed Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                                   End Sub)
                   Dim G = Session.Forms.CustomerList.DataGridView1
                   ' The balance column shows 75 formatted with the company's decimal places and
                   ' followed by " Dr", in the customer's row.
                   Assert.Equal(Format(75D, CompSetModule.CSGenDecNos) & " Dr", G.Item("CurBalanceCol", Picks.RowOf(G, "CustomerNameCol", "Listed Buyer")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderwiseSalesListsTheBillsMadeAgainstOrders()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderwiseSalesToolStripMenuItem, Sub()
                                                                                         ' Bill 903 of 250 carries order number '7' and an
                                                                                         ' order date. It has only a customer name, with no
                                                                                         ' customer or ledger id.
                                                                                         Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, ponos, podate, compid, year) VALUES (903, @p0, 'Ordering Buyer', 250, '7', '01/04/2026', @p1, @p2)", CompSetModule.CSLastDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                     End Sub)
                   Dim F = Session.Forms.RptSalesBill
                   F.SimpleButton1.PerformClick()
                   Dim Row = Picks.RowOf(F.DataGridView1, "customercol", "Ordering Buyer")
                   ' The order number column shows the ponos of the bill.
                   Assert.Equal("7", F.DataGridView1.Item("ordernocol", Row).Value)
                   Assert.Equal(Format(250D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("billamountcol", Row).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub AgentCommissionListsTheCommissionOfEachAgentsBill()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AgentCommissionReportToolStripMenuItem, Sub()
                                                                                                ' Bill 904 of 1000 goes to agent Mani at 2%, and the
                                                                                                ' commission of 20 is stored with it.
                                                                                                Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, agent, agentid, agentper, agentamt, compid, year) VALUES (904, @p0, 'Agent Buyer', 1000, 'Mani', 9, 2, 20, @p1, @p2)", CompSetModule.CSLastDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                            End Sub)
                   Dim F = Session.Forms.RptAgentCom
                   F.SimpleButton1.PerformClick()
                   ' Mani's row shows the stored 20 in the company's decimal format.
                   Assert.Equal(Format(20D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("agentamtcol", Picks.RowOf(F.DataGridView1, "agentcol", "Mani")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub LastSalesReportGivesEachItemsLatestSalesPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.LastSalesReportToolStripMenuItem, Sub()
                                                                                          Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, compid, year) VALUES (905, @p0, 'Early Buyer', 9, @p1, @p2)", CompSetModule.CSFromDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                          Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, billamount, compid, year) VALUES (906, @p0, 'Late Buyer', 11, @p1, @p2)", CompSetModule.CSFromDate.AddDays(1), GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                                                                          ' Both bills get a Ledger Book line whose price is
                                                                                          ' the bill amount, 9 and 11. The same itemid on both
                                                                                          ' lines makes them one item.
                                                                                          Session.Scalar("INSERT INTO salesbilldetail (salesbillid, itemcode, itemname, price, priceunit, itemid, compid) SELECT salesbillid, 'L01', 'Ledger Book', billamount, 'Nos', 777, compid FROM salesbillmain WHERE salesbillrefno IN (905, 906)")
                                                                                      End Sub)
                   Dim F = Session.Forms.PurSalesPrePrice
                   ' Index 1 of RadioGroup1 is set here and not in the purchase test below, which
                   ' reads purchase prices.
                   F.RadioGroup1.SelectedIndex = 1
                   ' The as-of date is the year's last date, so both bills fall on or before it.
                   F.DateEdit1.DateTime = CompSetModule.CSToDate
                   F.SimpleButton1.PerformClick()
                   Dim Row = Picks.RowOf(F.DataGridView1, "itemnamecol", "Ledger Book")
                   ' The later bill wins: Late Buyer, at its price of 11.
                   Assert.Equal("Late Buyer", F.DataGridView1.Item("partycol", Row).Value)
                   Assert.Equal(Format(11D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("pricecol", Row).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub LastPurchasePriceListGivesEachItemsLatestPurchasePrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.LastPurchasePriceListToolStripMenuItem, Sub()
                                                                                                ' Bill 907 at 7 is dated the first day and bill 908
                                                                                                ' at 8 the day after. Each also gets purbillno "P-"
                                                                                                ' with its number.
                                                                                                For Each Bill In {New With {.No = 907, .Day = 0, .Seller = "Early Seller", .Price = 7D}, New With {.No = 908, .Day = 1, .Seller = "Late Seller", .Price = 8D}}
                                                                                                    Dim ID = Session.Scalar("INSERT INTO purbillmain (purbillrefno, purbillno, purchasedate, suppliername, subtotal, billamount, compid, year) OUTPUT INSERTED.purbillid VALUES (@p0, @p5, @p1, @p2, 0, 0, @p3, @p4)", Bill.No, CompSetModule.CSFromDate.AddDays(Bill.Day), Bill.Seller, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "P-" & Bill.No)
                                                                                                    ' Both lines share itemid 778 and the name Ink Pot,
                                                                                                    ' so the report treats them as one item.
                                                                                                    Session.Scalar("INSERT INTO purbilldetail (purbillid, itemcode, itemname, price, priceunit, itemid, compid) VALUES (@p0, 'L02', 'Ink Pot', @p1, 'Nos', 778, @p2)", ID, Bill.Price, GeneralSetting.MyCompanyID)
                                                                                                Next
                                                                                            End Sub)
                   Dim F = Session.Forms.PurSalesPrePrice
                   F.DateEdit1.DateTime = CompSetModule.CSToDate
                   F.SimpleButton1.PerformClick()
                   Dim Row = Picks.RowOf(F.DataGridView1, "itemnamecol", "Ink Pot")
                   ' The later bill wins: Late Seller, at its price of 8.
                   Assert.Equal("Late Seller", F.DataGridView1.Item("partycol", Row).Value)
                   Assert.Equal(Format(8D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("pricecol", Row).Value)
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
                   ' The menu item is fetched by name through Member and cast for
                   ' MasterTests.Open.
                   MasterTests.Open(Function(M) CType(Member(M, Item), ToolStripItem))
                   ' CallByName reads the Session.Forms property named by Report, which gives the
                   ' report dialog.
                   Dim Dialog = CallByName(Session.Forms, Report, CallType.Get)
                   CType(Member(Dialog, "SimpleButton2"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                   ' The last RptForm among the open forms is the one this click opened.
                   Dim Formula = Application.OpenForms.OfType(Of RptForm)().Last().CrystalReportViewer1.SelectionFormula
                   ' The formula must filter the table by the current company. The comparison
                   ' ignores case because the table names vary in case between reports.
                   Assert.Contains("{" & Table & ".CompID}=" & GeneralSetting.MyCompanyID, Formula, StringComparison.OrdinalIgnoreCase)
                   ' The dialog's DateEdit2 date must appear in the formula as MM/dd/yyyy.
                   Assert.Contains(Format(CType(Member(Dialog, "DateEdit2"), DevExpress.XtraEditors.DateEdit).DateTime, "MM/dd/yyyy"), Formula)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReportOfACustomerTypedPastTheListKeepsTheQuoteInItsName()
        Ui.Run(Sub()
                   ' The party D'Souza exists, so the customer combo can list it.
                   MasterTests.Open(Function(M) M.DatewiseSalesToolStripMenuItem, Sub() Picks.AddParty("D'Souza", "Customer"))
                   Dim Dialog = Session.Forms.RptSales
                   Dim Customer = CType(Member(Dialog, "ComboBoxEdit2"), DevExpress.XtraEditors.ComboBoxEdit)
                   Customer.Focus()
                   Customer.Text = "D'Souza"
                   ' Extending the text past the listed name leaves a customer that matches no
                   ' party.
                   Customer.Text = "D'Souza & Co"
                   CType(Member(Dialog, "SimpleButton2"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                   ' Each single quote is doubled inside the quoted value, so the name's
                   ' apostrophe cannot end the string early. The ampersand passes through
                   ' unchanged.
                   Assert.Contains("{salesbillmain.customername}='D''Souza & Co'", Application.OpenForms.OfType(Of RptForm)().Last().CrystalReportViewer1.SelectionFormula)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnRefusesAnEmptyQuantityPostsTheReturnWithTaxAndIsRecalledEditedPrintedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                      ' The setup seeds the ledgers, a customer, a 5% VAT
                                                                                      ' item at 15 and the Output VAT 5 ledger.
                                                                                      Accounts() : Picks.AddParty("Return Buyer", "Customer") : Item("R21", "Ribbon", 15, 5) : TaxLedger()
                                                                                  End Sub)
                   Dim F = Session.Forms.SalesReturn
                   ' The quantity is blanked to draw a refusal that names the item, then set to 2.
                   ' Two Ribbons at 15 make 30, and 5% VAT on them is 1.5.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Return Buyer", "TextEdit19=Ribbon", "TextEdit20=", "TextEdit20=2", "TextEdit22=15", "TextEdit19=")
                   Assert.Contains("Please Type Ribbon QUANTITY..!!", Ui.Shown)
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT salesreturnid FROM salesreturnmain WHERE customername='Return Buyer'")
                   ' 30 plus 1.5 of VAT is 31.5, and the customer's ledger is credited the 31
                   ' asserted here.
                   Assert.Equal(31D, Posted("Return Buyer", "credit"))
                   ' On a return, the VAT ledger is debited the 1.5, the reverse of its credit on
                   ' a sale.
                   Assert.Equal(1.5D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE ledgername='Output VAT 5' and vouchertype='Sales Return'")))
                   Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", ID)
                   ' Quantity 3 gives 45, and VAT on it is 2.25.
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Ribbon", "TextEdit20=3", "TextEdit19=")
                   Save(F.SimpleButton1)
                   ' The credit becomes the 47 asserted, against 47.25, which shows the edit
                   ' replaced the earlier posting rather than adding to it.
                   Assert.Equal(47D, Posted("Return Buyer", "credit"))
                   F.ToolStripButton4.PerformClick()
                   ' With the list filled by ToolStripButton4, ToolStripButton7 prints it into
                   ' TextBox1.
                   F.ToolStripButton7.PerformClick()
                   Assert.Contains("Return Buyer", F.TextBox1.Text)
                   ' The "Total..." line must carry the last row's subtotalcol, formatted by
                   ' GeneralSetting.FT with 3 and 18.
                   Assert.Contains("Total..." & GeneralSetting.FT(3, F.DataGridView3.Item("subtotalcol", F.DataGridView3.RowCount - 1).Value, 18), F.TextBox1.Text)
                   Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", ID)
                   F.ToolStripButton2.PerformClick()
                   ' Deleting the recalled return brings the customer's credit back to 0.
                   Assert.Equal(0D, Posted("Return Buyer", "credit"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnForAPartyWithNoPriceGroupAfterOneWithAGroupTakesItsSalesRate()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                      Accounts() : Item("R24", "Tape Roll", 10)
                                                                                      ' Gold Return Buyer is given the price group Return
                                                                                      ' Gold.
                                                                                      Session.Scalar("UPDATE partymast SET pricegroup='Return Gold' WHERE partyid=@p0", Picks.AddParty("Gold Return Buyer", "Customer"))
                                                                                      ' Plain Return Buyer gets no price group and the
                                                                                      ' price type Sales Price.
                                                                                      Session.Scalar("UPDATE partymast SET pricegroup=NULL, pricetype='Sales Price' WHERE partyid=@p0", Picks.AddParty("Plain Return Buyer", "Customer"))
                                                                                      ' Return Gold prices Tape Roll at 7, against the
                                                                                      ' item's sales rate of 10.
                                                                                      Session.Scalar("INSERT INTO salespricegroup (groupname, itemid, itemcode, itemname, price, compid) SELECT 'Return Gold', itemid, itemcode, itemname, 7, compid FROM itemmaster WHERE itemname='Tape Roll'")
                                                                                  End Sub)
                   Dim F = Session.Forms.SalesReturn
                   ' Gold is picked first and Plain second, so the form must drop the group price
                   ' it took for the first party.
                   For Each Name In {"Gold Return Buyer", "Plain Return Buyer"}
                       F.TextEdit2.Text = Name
                       Session.Press(F.TextEdit2, Keys.Enter)
                   Next
                   ' The bill number cell is current already, so the second pick leaves the focus in the name box.
                   F.TextEdit11.Focus()
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Tape Roll", "TextEdit20=1", "TextEdit19=")
                   ' The group rows are deleted before the assertion, so they are gone even when
                   ' it fails.
                   Session.Scalar("DELETE FROM salespricegroup WHERE groupname='Return Gold'")
                   ' The line takes the sales rate of 10, not the group's 7.
                   Assert.Equal("10.00", F.DataGridView1.Item("pricecol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnEditedUnderAnotherSalesTypeIsPostedOnce()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                      Accounts() : Picks.AddParty("Retype Buyer", "Customer") : Item("R22", "Rope", 10)
                                                                                      ' Counter Return is made by copying every vtypestru
                                                                                      ' row of Sales Return, which gives a second sales
                                                                                      ' type with the same posting structure.
                                                                                      Session.Scalar("INSERT INTO vtypestru SELECT 'Counter Return', vouchertype, groupname, issubgroup, subprimary, debit, credit, slno, grptype FROM vtypestru WHERE vouchername='Sales Return'")
                                                                                  End Sub)
                   Try
                       Dim F = Session.Forms.SalesReturn
                       ' Saved first as Sales Return with 2 Ropes at 10, a total of 20.
                       Entry.Fill(F, F.GroupControl5, "TextEdit2=Retype Buyer", "ComboBoxEdit11=Sales Return", "TextEdit19=Rope", "TextEdit20=2", "TextEdit22=10", "TextEdit19=")
                       Save(F.SimpleButton1)
                       Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", Session.Scalar("SELECT salesreturnid FROM salesreturnmain WHERE customername='Retype Buyer'"))
                       ' Recalled and saved again under Counter Return with the same line.
                       Entry.Fill(F, F.GroupControl5, "ComboBoxEdit11=Counter Return", "TextEdit19=Rope", "TextEdit20=2", "TextEdit19=")
                       Save(F.SimpleButton1)
                       Assert.Equal("Counter Return", Session.Scalar("SELECT salestype FROM salesreturnmain WHERE customername='Retype Buyer'"))
                       ' The credit is 20, not 40, so the change of sales type replaced the first
                       ' posting.
                       Assert.Equal(20D, Posted("Retype Buyer", "credit"))
                   Finally
                       ' The copied voucher type rows are removed even when an assertion fails.
                       Session.Scalar("DELETE FROM vtypestru WHERE vouchername='Counter Return'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnDosPrintedTwiceHoldsOneNoteWithItsFractionalQuantity()
        Ui.Run(Sub()
                   ' Everything runs inside DosPrint, so the print format and layout in effect
                   ' here are put back afterwards.
                   DosPrint(5, Sub()
                                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                                      Accounts() : Picks.AddParty("Slip Buyer", "Customer") : Item("R23", "Twine", 10)
                                                                                                  End Sub)
                                   Dim F = Session.Forms.SalesReturn
                                   ' A fractional quantity of 2.5 Twines at 10 is entered.
                                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Slip Buyer", "TextEdit19=Twine", "TextEdit20=2.5", "TextEdit22=10", "TextEdit19=")
                                   Save(F.SimpleButton1)
                                   Recall(F.ToolStripButton4, F.DataGridView3, "billidcol", Session.Scalar("SELECT salesreturnid FROM salesreturnmain WHERE customername='Slip Buyer'"))
                                   F.ToolStripButton10.PerformClick()
                                   ' Printing twice checks that the second print rebuilds TextBox2
                                   ' instead of appending to it.
                                   F.ToolStripButton10.PerformClick()
                                   ' The first and last positions of "SALES RETURN" match, so the
                                   ' text holds a single note.
                                   Assert.Equal(F.TextBox2.Text.IndexOf("SALES RETURN"), F.TextBox2.Text.LastIndexOf("SALES RETURN"))
                                   ' The quantity total is shown as 2.500 with three decimals, so
                                   ' the half unit is kept.
                                   Assert.Contains("TOTAL AMOUNT  2.500", F.TextBox2.Text)
                               End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub PriceListRefusesAnEmptyNumberAndIsMadeFromTheItemsSavedRecalledAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem39, Sub() Item("P71", "Pencil Box", 40))
                   Dim F = Session.Forms.PriceList
                   ' The number the form offers is kept, to be typed back after the blank check
                   ' and used for the later lookups.
                   Dim No = F.TextEdit1.Text
                   F.TextEdit1.Text = ""
                   ' Enter on an empty number draws the refusal asserted next.
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Type PRICE LIST NUMBER..!!", Ui.Shown)
                   F.TextEdit1.Text = No
                   Session.Press(F.TextEdit1, Keys.Enter)
                   ' The price cell of Pencil Box is made current, and TextEdit4 with Enter sets
                   ' it to 33.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("pricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Pencil Box"))
                   F.TextEdit4.Text = "33"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   F.ToolStripButton5.PerformClick()
                   ' pricelistno is compared as a number, so the kept text is converted with CInt.
                   Assert.Equal(33D, CDec(Session.Scalar("SELECT price FROM pricelist WHERE itemname='Pencil Box' and pricelistno=@p0", CInt(No))))
                   F.TextEdit1.Text = No
                   Session.Press(F.TextEdit1, Keys.Enter)
                   ' Entering the number again reloads the saved list, showing 33.00.
                   Assert.Equal("33.00", F.DataGridView1.Item("pricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Pencil Box")).Value)
                   ' A new list two past it, with none between, is offered a copy of the nearest earlier list.
                   F.TextEdit1.Text = CStr(CInt(No) + 2)
                   Session.Press(F.TextEdit1, Keys.Enter)
                   ' The new list shows 33.00, the price in list No, not the item's own 40.
                   Assert.Equal("33.00", F.DataGridView1.Item("pricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Pencil Box")).Value)
                   F.TextEdit1.Text = No
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.ToolStripButton3.PerformClick()
                   ' Deleting the list removes every pricelist row under its number.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM pricelist WHERE pricelistno=@p0", CInt(No)))
               End Sub)
    End Sub

    <Fact>
    Public Sub PriceListTakesTheItemLookupRowMovedToWithTheArrowKeys()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem39, Sub()
                                                                           Item("C81", "Crayon Box", 30) : Item("C82", "Crayon Case", 35)
                                                                       End Sub)
                   Dim F = Session.Forms.PriceList
                   ' The offers of an earlier list or of all items are declined, so the list starts empty.
                   Ui.Answer = "No"
                   ' Enter moves through the number, date and TextEdit2 boxes, with each offer
                   ' answered No.
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Session.Press(F.DateEdit1, Keys.Enter)
                   Session.Press(F.TextEdit2, Keys.Enter)
                   ' "Crayon" matches both items' names. Down leaves the name box for the lookup,
                   ' and the second Down moves one row further before Enter takes that row.
                   F.TextEdit3.Text = "Crayon"
                   Session.Press(F.TextEdit3, Keys.Down)
                   Session.Press(F.DGVItemMaster, Keys.Down)
                   Session.Press(F.DGVItemMaster, Keys.Enter)
                   ' The row taken is Crayon Case, added as the first line.
                   Assert.Equal("Crayon Case", F.DataGridView1.Item("itemnamecol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesPriceLevelRefusesANegativePriceAndSavesRecallsAndDeletesAGroupPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PriceLevelsToolStripMenuItem, Sub() Item("W31", "Whistle", 40))
                   Dim F = Session.Forms.SalePriceGrp
                   ' ComboBoxEdit1 picks the Wholesale group and loads its grid.
                   Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Wholesale")
                   ' The price cell of Whistle is made current before a price is typed.
                   F.DataGridView.CurrentCell = F.DataGridView.Item("purpricecol", Picks.RowOf(F.DataGridView, "itemnamecol", "Whistle"))
                   ' -5 is typed first and refused, then 35 is given.
                   Entry.Fill(F, F.GroupControl5, "TextEdit1=-5", "TextEdit1=35")
                   F.SimpleButton1.PerformClick()
                   ' The saved group price is the 35, not the refused -5.
                   Assert.Equal(35D, CDec(Session.Scalar("SELECT price FROM salespricegroup WHERE groupname='Wholesale' and itemname='Whistle'")))
                   Entry.Fill(F, F.TextEdit1, "ComboBoxEdit1=Wholesale")
                   ' Choosing Wholesale again reloads the saved price as 35.00.
                   Assert.Equal("35.00", F.DataGridView.Item("purpricecol", Picks.RowOf(F.DataGridView, "itemnamecol", "Whistle")).Value)
                   F.ToolStripButton2.PerformClick()
                   ' Deleting removes every row of the Wholesale group.
                   Assert.Equal(0, Session.Scalar("SELECT COUNT(*) FROM salespricegroup WHERE groupname='Wholesale'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemPriceRefusesAnUnknownCodeAndShowsThePurchasePriceRaisedByThePercentage()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem25, Sub() Item("K41", "Kite", 80))
                   Dim F = Session.Forms.ItemPrice
                   F.TextEdit2.Text = "NONE"
                   ' Enter on a code that matches no item draws the refusal.
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Assert.Contains("Please Type/Select ITEM CODE..!!", Ui.Shown)
                   F.TextEdit2.Text = "K41"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.TextEdit1.Text = "10"
                   ' The row updates as soon as the percentage text changes, with no Enter: 80
                   ' raised by 10% is 88.00.
                   Assert.Equal("88.00", F.DataGridView1.Item("dispricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Kite")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeProductPriceRefusesAnUnknownCodeAndRaisesTheItemsSalesPriceByThePercentage()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ChangeProductPriceToolStripMenuItem, Sub() Item("T51", "Top", 50))
                   Dim F = Session.Forms.ChProSerPrice
                   F.TextEdit4.Text = "NONE"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Assert.Contains("Please Type/Select ITEM CODE..!!", Ui.Shown)
                   F.TextEdit4.Text = "T51"
                   ' Enter on the code loads the item with its sales rate of 50.
                   Session.Press(F.TextEdit4, Keys.Enter)
                   F.RadioGroup1.SelectedIndex = 1
                   F.TextEdit3.Text = "10"
                   F.ToolStripButton8.PerformClick()
                   ' 50 raised by 10% is saved as the sales rate 55.
                   Assert.Equal(55D, CDec(Session.Scalar("SELECT salesrate FROM itemmaster WHERE itemcode='T51'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptByTotalWithNoOpenBillsTakesTheWholeAmountIntoCash()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Picks.AddParty("Advance Buyer", "Customer")
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   ' There are no bills for Advance Buyer, and the 250 is taken By Total.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Advance Buyer", "TextEdit7=250", "ComboBoxEdit2=By Total")
                   Save(F.SimpleButton3)
                   ' The receipt keeps the whole 250 although no bill takes any of it.
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT receiptamt FROM custreceipt WHERE customername='Advance Buyer'")))
                   ' The Receipt voucher sharing the receipt's entryrefno carries debits totalling
                   ' 250, so the whole amount is posted.
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE vouchertype='Receipt' AND entryrefno=(SELECT entryrefno FROM custreceipt WHERE customername='Advance Buyer')")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeProductPriceTakesTheMrpFromAFormulaAndResetsAnEmptyPriceToNought()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ChangeProductPriceToolStripMenuItem, Sub() Item("CPS7", "ChPrice Kettle", 40))
                   Dim F = Session.Forms.ChProSerPrice
                   F.TextEdit4.Text = "CPS7"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   ' The sales price cell of the loaded item is made current.
                   F.DGVItemMaster.CurrentCell = F.DGVItemMaster.Item("salespricecol", 0)
                   F.TextEdit2.Text = ""
                   ' Enter on an empty price writes 0.00 back into the box.
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Assert.Equal("0.00", F.TextEdit2.Text)
                   F.TextEdit2.Text = "45"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   ' Ctrl+Q in the MRP box TextEdit7 brings up the formula panel used next.
                   Session.Press(F.TextEdit7, Keys.Control Or Keys.Q)
                   F.TextEdit20.Text = "25*"
                   Session.Press(F.TextEdit20, Keys.Enter)
                   ' The unfinished formula "25*" leaves the panel open instead of giving a value.
                   Assert.True(F.GroupControl4.Visible)
                   F.TextEdit20.Text = "25*2"
                   Session.Press(F.TextEdit20, Keys.Enter)
                   ' "25*2" works out to 50 and fills the MRP box.
                   Assert.Equal("50", F.TextEdit7.Text)
                   Session.Press(F.TextEdit7, Keys.Enter)
                   F.ToolStripButton8.PerformClick()
                   Assert.Equal(50D, CDec(Session.Scalar("SELECT mrp FROM itemmaster WHERE itemcode='CPS7'")))
                   ' The MRP of 50 and the sales price of 45 are both saved.
                   Assert.Equal(45D, CDec(Session.Scalar("SELECT salesrate FROM itemmaster WHERE itemcode='CPS7'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptTakesThePartyPickedInTheListWhenTwoShareItsName()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts()
                                                                            For Each Name In {"Twin Buyer One", "Twin Buyer Two"}
                                                                                ' Each party is added under its own name and then
                                                                                ' renamed, so the two share one name and differ only
                                                                                ' in their ledgers.
                                                                                Session.Scalar("UPDATE partymast SET name='Twin Buyer' WHERE partyid=@p0", Picks.AddParty(Name, "Customer"))
                                                                            Next
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   Dim G = F.PartyMastQueryDataGridView
                   F.TextEdit2.Focus()
                   ' Typing "Twin" with the name box focused fills the party list.
                   F.TextEdit2.Text = "Twin"
                   G.CurrentCell = G.Item("namecol", 1)
                   ' The second row's ledger id is kept, to compare with what the receipt saves.
                   Dim Picked = G.Item("ledgeridcol", 1).Value
                   Session.Press(G, Keys.Enter)
                   Entry.Fill(F, F.GroupControl5, "TextEdit7=100", "ComboBoxEdit2=By Total")
                   Save(F.SimpleButton3)
                   ' The receipt stores the ledger of the row picked, not the first party of that
                   ' name.
                   Assert.Equal(Picked, Session.Scalar("SELECT custledgerid FROM custreceipt WHERE customername='Twin Buyer'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptRecalledAndSavedAgainKeepsItsCashOrBankLedger()
        ' Holds the id VoucherTests.Ledger returns for the bank ledger made in setup.
        Dim Bank As Integer
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Picks.AddParty("Banking Buyer", "Customer")
                                                                            Bank = VoucherTests.Ledger("Zone Receipt Bank", "Bank Accounts")
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   ' Zone Receipt Bank is chosen as the cash or bank ledger for a 300 receipt By
                   ' Total.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Banking Buyer", "ComboBoxEdit8=Zone Receipt Bank", "TextEdit7=300", "ComboBoxEdit2=By Total")
                   Save(F.SimpleButton3)
                   Dim ID = Session.Scalar("SELECT receiptid FROM custreceipt WHERE customername='Banking Buyer'")
                   ' The saved receipt points to the bank ledger's id.
                   Assert.Equal(Bank, Session.Scalar("SELECT bankcashledgerid FROM custreceipt WHERE receiptid=@p0", ID))
                   Recall(F.ToolStripButton5, F.DataGridView3, "receiptidcol", ID)
                   ' No field is changed before saving again.
                   Entry.Fill(F, F.GroupControl5)
                   Save(F.SimpleButton3)
                   ' The re-save keeps the bank ledger rather than falling back to another cash or
                   ' bank ledger.
                   Assert.Equal(Bank, Session.Scalar("SELECT bankcashledgerid FROM custreceipt WHERE receiptid=@p0", ID))
                   ' The bank is debited 300 in all, not 600, so saving again replaced the first
                   ' posting.
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgerid=@p0", Bank)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReceiptShowsASalesBillsBalanceLessOnlyTheReceiptsOfThatBill()
        Dim Bill As Object = Nothing
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            Accounts() : Picks.AddParty("Typed Buyer", "Customer")
                                                                            ' Bill 909 of 400 goes to Typed Buyer, and its id is
                                                                            ' kept for the row lookup below.
                                                                            Bill = Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, partamt, ispaymentrecd, isotherbill, iscancelled, compid, year, salesmanname, salesmanempid) OUTPUT INSERTED.salesbillid SELECT 909, @p0, partyid, ledgerid, name, 'Credit Bill', 400, 0, 'False', 'False', 'False', compid, @p1, '', 0 FROM partymast WHERE name='Typed Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                            ' A receipt line of 150 is recorded against this
                                                                            ' bill, with vtype 'Service' and receipt id 0.
                                                                            Session.Scalar("INSERT INTO custreceiptsub (receiptid, receiptrefno, salesbillid, compid, recdamt, salesbillrefno, vtype) VALUES (0, 0, @p0, @p1, 150, 0, 'Service')", Bill, GeneralSetting.MyCompanyID)
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   F.TextEdit2.Focus()
                   F.TextEdit2.Text = "Typed Buyer"
                   ' Enter on the typed name loads the customer's open bills.
                   Session.Press(F.TextEdit2, Keys.Enter)
                   ' The balance stays 400, so the 150 line of vtype 'Service' is not taken off
                   ' this sales bill.
                   Assert.Equal(Format(400D, CompSetModule.CSGenDecNos), F.DataGridView1.Item("balamtcol", Picks.RowOf(F.DataGridView1, "salesbillidcol", Bill)).Value)
               End Sub)
    End Sub
End Class
