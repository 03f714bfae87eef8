' Drives the sub-contract and job work screens end to end, as a user at the keyboard would, and
' checks what they show and what they leave in the database. Every test passes a setup callback to
' StockTests.Main, which returns the Main form. The test then opens a screen from one of Main's
' menu items, types into it with Entry.Fill, clicks its buttons and reads rows back with
' Session.Scalar. The Add helpers save entries that later steps rely on, so their order matters: a
' receipt looks up its sub-order by contractor, and a payment needs a bill saved first. Recall
' reloads a saved entry through its number box, and Saw checks that a message text was recorded.
Imports easyaccount

''' <summary>Sub-contract orders and job work, each opened from Main.</summary>
Public Class SubContractTests

    ''' <summary>The message box with this text was shown (the failure lists those that were).</summary>
    Friend Shared Sub Saw(ByVal Text As String)
        ' Passes when any recorded text equals Text exactly, so neither order nor count is
        ' checked: a message shown twice passes the same as once. On failure every recorded text
        ' is joined with " | " into the assertion message, to show what came up instead.
        Assert.True(Ui.Shown.Contains(Text), Text & " was not shown; shown: " & String.Join(" | ", Ui.Shown))
    End Sub

    ''' <summary>A job work customer or sub-order contractor of its own with its ledger, and the two items once: a finished shirt and its raw cloth.</summary>
    Friend Shared Sub Data(ByVal Party As String, ByVal Type As String)
        ' The party is added with the type the test gives, "Job Work" or "Contractor" here. Each
        ' test uses a party name of its own, so lookups by customer or contractor name find only
        ' that test's rows.
        SalesTests.Accounts() : Picks.AddParty(Party, Type)
        ' Shirt and Cloth are always created together, so the check on Shirt alone stands for
        ' both. When the tests share one database, the items are made once per company and not
        ' duplicated. The codes J01 and J02 are the ones the fill steps below type.
        If Session.Scalar("SELECT COUNT(*) FROM itemmaster WHERE itemname='Shirt' and compid=@p0", GeneralSetting.MyCompanyID) = 0 Then SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
    End Sub

    ''' <summary>Recalls a saved entry as the user does: a click on the number box's arrow lists the numbers, then one is picked in the list.</summary>
    Private Shared Sub Recall(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit, ByVal Number As Object)
        ' OnClick is protected, so it is reached by reflection and invoked on the first Button
        ' child of the combo box, which raises its Click event as a mouse click would. First()
        ' throws if the box has no Button child.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box.Controls.OfType(Of Button)().First(), {EventArgs.Empty})
        ' The loop presses Up Count + 1 times, enough to reach the top of the list from any
        ' position, including none. With 3 numbers listed, Up is pressed 4 times.
        For i = 0 To Box.Properties.Items.Count
            Session.Press(Box, Keys.Up)
        Next
        ' FindIndex gives the zero-based position of the item whose text matches Number, and Down
        ' is pressed that many times from the top. For a number at index 2, Down is pressed twice.
        ' If the number is absent, FindIndex returns -1, the loop runs zero times and Enter loads
        ' the first item.
        For i = 1 To Box.Properties.Items.Cast(Of Object).ToList().FindIndex(Function(n) n.ToString() = CStr(Number))
            Session.Press(Box, Keys.Down)
        Next
        ' Enter confirms the highlighted number, and the form loads that entry.
        Session.Press(Box, Keys.Enter)
    End Sub

    ''' <summary>The customer's job card (party reference Ref) for 10 shirts, with lot Lot of 5 cloth, made through JobCard as a user makes it.</summary>
    Friend Shared Sub AddJobCard(ByVal M As Main, ByVal Party As String, ByVal Ref As String, ByVal Lot As String)
        M.JobCardToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.JobCard
        ' The reference box is first left empty and only then given Ref, which makes the form
        ' refuse the empty reference before the real one is taken. The job card test checks for
        ' that refusal message.
        Entry.Fill(F, F.GroupControl5, "TextEdit2=" & Party, "TextEdit1=", "TextEdit1=" & Ref, "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit7=" & Lot, "TextEdit23=5", "TextEdit10=")
        ' SimpleButton1 is the save button on each entry screen used here; the tests read its
        ' result from the messages and rows that follow.
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>The contractor's sub-order for 10 shirts, with 5 cloth as its raw item, made through SubOrder as a user makes it.</summary>
    Friend Shared Sub AddSubOrder(ByVal M As Main, ByVal Party As String)
        M.SubOrderToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubOrder
        ' The quantity is first typed as 0 and then as 10, so the zero is refused first. The
        ' sub-order test expects the "QUANTITY" message this produces.
        Entry.Fill(F, F.GroupControl5, "TextEdit2=" & Party, "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=0", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit23=5", "TextEdit10=")
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>8 shirts received from the contractor against its sub-order on challan IN-9, made through SubInDC as a user makes it.</summary>
    Friend Shared Sub AddReceipt(ByVal M As Main, ByVal Party As String, ParamArray Values() As String)
        M.InputDCToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubInDC
        ' The order number is found by contractor name only, so this step relies on the party
        ' having just one sub-order. That holds because each test passes a party of its own and
        ' saves one order for it.
        Dim Order = CStr(Session.Scalar("SELECT suborderno FROM subordermain WHERE contractorname=@p0", Party))
        ' The caller's values go after the finished item name and before the quantity of 8. The
        ' input DC test uses this to type a 0 quantity first and see it refused. The closing empty
        ' order box ends the entry.
        Entry.Fill(F, F.GroupControl5, {"TextEdit2=" & Party, "TextEdit7=IN-9", "TextEdit15=" & Order, "TextEdit19=Shirt"}.Concat(Values).Concat({"TextEdit20=8", "TextEdit16=0", "TextEdit15="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>SubBill filled as a credit bill from the keyboard until Done shows.</summary>
    Private Shared Sub FillCreditBill(ByVal F As SubBill, ByVal Done As Control, ParamArray Values() As String)
        ' Index 1 selects Credit Bill; the credit bill test later reads "Credit Bill" back from
        ' the saved creditcash column.
        F.ComboBoxEdit9.SelectedIndex = 1
        ' The mouse rests where the Cash Bill row of its list drops, as the cascaded windows can leave it: Enter keeps Credit Bill.
        Dim Resting = Cursor.Position
        ' The point is 5 pixels right of the box's left edge and 5 pixels below its bottom edge,
        ' in screen coordinates, just inside where the list drops.
        Cursor.Position = F.ComboBoxEdit9.PointToScreen(New Drawing.Point(5, F.ComboBoxEdit9.Height + 5))
        Entry.Fill(F, Done, Values)
        ' The cursor is put back to where it was, so later steps start from the user's position
        ' and not from the list row.
        Cursor.Position = Resting
    End Sub

    ''' <summary>The contractor's credit bill CB-1 (or the number given) for 8 shirts at 12, charged to Stitching Charges, made through SubBill as a user makes it.</summary>
    Friend Shared Sub AddSubBill(ByVal M As Main, ByVal Party As String, ParamArray Values() As String)
        ' The charge ledger is created before the bill screen opens, so the bill can post to it.
        ' The credit bill test asserts the debit on "Stitching Charges".
        Picks.GroupLedger("Stitching Charges", "Job Work Expense")
        M.SubOrderBillToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubBill
        ' The values give 8 shirts at 12 each, a bill of 96. The bill, payment and ledger tests
        ' all assert that figure. Caller values are spliced in after the item name.
        FillCreditBill(F, F.GroupControl5, {"TextEdit2=" & Party, "TextEdit19=Shirt"}.Concat(Values).Concat({"TextEdit26=CB-1", "TextEdit20=8", "TextEdit22=12", "TextEdit19="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Covers the job card: an empty reference is refused, then the card is saved, recalled, saved
    ''' again unchanged, printed into a blocked file and deleted with its raw lots.
    ''' </summary>
    <Fact>
    Public Sub JobCardSavesAnOrderWithItsRawLotsRecallsAndDeletesItAndRefusesAnEmptyReference()
        Ui.Run(Sub()
                   ' Data runs inside the setup callback, so the party and items exist before Main
                   ' returns and the menu is clicked.
                   AddJobCard(StockTests.Main(Sub() Data("Card Buyer", "Job Work")), "Card Buyer", "PR-1", "L1")
                   Saw("Please Type PARTY REFERENCE NUMBER FOR THIS JOB CARD..!!")
                   Saw("New JOB WORK ORDER SAVED Successfully..!!")
                   ' The finished quantity of 10 sits on the card's main row and the cloth lot's 5
                   ' on its sub row. The two are checked separately.
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT qty FROM jobcardmain WHERE partyrefno='PR-1' and customername='Card Buyer'")))
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT qty FROM jobcardsub WHERE lot='L1' and itemname='Cloth'")))
                   Dim F = Session.Forms.JobCard
                   ' The card is recalled by its own jobcardno, looked up through the party
                   ' reference the test gave it.
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT jobcardno FROM jobcardmain WHERE partyrefno='PR-1'"))
                   Assert.Equal("Card Buyer", F.TextEdit2.Text)
                   ' The recalled raw grid must show the lot typed at entry, on its first row.
                   Assert.Equal("L1", F.DGVRaw.Item("lotcol2", 0).Value)
                   ' Saved again as it was loaded, the card keeps its finished item.
                   Session.Press(F.TextEdit11, Keys.Enter)
                   ' The card was recalled, so this save goes down the existing-card path. The
                   ' "Existing" message checked next confirms that.
                   F.SimpleButton1.PerformClick()
                   Saw("Existing JOB WORK ORDER SAVED Successfully..!!")
                   ' The card's itemid must still be Shirt's id in the current company after the
                   ' unchanged save, so re-saving must not clear the finished item.
                   Assert.Equal(Session.Scalar("SELECT itemid FROM itemmaster WHERE itemname='Shirt' and compid=@p0", GeneralSetting.MyCompanyID), Session.Scalar("SELECT itemid FROM jobcardmain WHERE partyrefno='PR-1'"))
                   ' The card is recalled again, so the list and print steps below start from a
                   ' loaded card.
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT jobcardno FROM jobcardmain WHERE partyrefno='PR-1'"))
                   ' The list's print file, which a folder of that name keeps from being written, is not printed unsaid.
                   Dim PrintFile = IO.Path.Combine(IO.Path.GetTempPath(), "LBText.txt")
                   ' File.Delete does not throw when the file is missing, so this only clears any
                   ' leftover file before the folder takes its path.
                   IO.File.Delete(PrintFile)
                   ' A directory at the file's path makes any attempt to write that file fail,
                   ' which forces the print path to report its error.
                   IO.Directory.CreateDirectory(PrintFile)
                   F.ToolStripButton4.PerformClick() : F.ToolStripButton7.PerformClick() : F.ToolStripButton7.PerformClick()
                   ' The folder is removed before the assertion, so a failed check does not leave
                   ' it behind to block later prints.
                   IO.Directory.Delete(PrintFile)
                   ' Only the start of the message is matched, so whatever follows it in the shown
                   ' text does not affect the result.
                   Assert.Contains(Ui.Shown, Function(Text) Text.StartsWith("Unable to prepare the print file..!"))
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   ' The delete must remove the card's sub rows too: no jobcardsub row with lot L1
                   ' may remain.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobcardsub WHERE lot='L1'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers raw material inward: an empty challan number is refused, then the challan is saved,
    ''' recalled by its reference, deleted, and the find list is closed when empty.
    ''' </summary>
    <Fact>
    Public Sub RawMaterialInwardSavesRecallsAndDeletesAChallanAndRefusesAnEmptyChallanNumber()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Inward Buyer", "Job Work")).RawMaterialInwardToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobInDC
                   ' The challan number is typed empty first and then as IN-1, to produce the
                   ' refusal message checked below.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Inward Buyer", "TextEdit7=", "TextEdit7=IN-1", "TextEdit19=Cloth", "TextEdit20=5", "TextEdit19=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!")
                   Saw("Saved Successfully..!!")
                   ' The sub row is reached through the join on jobindcid, so the 5 checked is the
                   ' Cloth line of challan IN-1 and no other.
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT jobindcsub.qty FROM jobindcsub INNER JOIN jobindcmain ON jobindcmain.jobindcid=jobindcsub.jobindcid WHERE jobindcmain.dcno='IN-1' and jobindcsub.itemname='Cloth'")))
                   ' Recall uses dcrefno, the number listed in the box, not the typed challan
                   ' number IN-1.
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM jobindcmain WHERE dcno='IN-1'"))
                   Assert.Equal("Inward Buyer", F.TextEdit2.Text)
                   Assert.Equal("Cloth", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobindcmain WHERE dcno='IN-1'")))
                   ' Enter on the find list, which no challan fills now, only closes it.
                   F.ToolStripButton4.PerformClick() : Session.Press(F.DataGridView3, Keys.Enter)
                   ' The find list's group must be hidden after Enter on its empty grid.
                   Assert.False(F.GroupControl7.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the outward challan, which returns part of a job card's raw lot. The job card is
    ''' saved first so that its reference and lot exist to be picked.
    ''' </summary>
    <Fact>
    Public Sub OutwardDCSavesTheLotReturnedRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Outward Buyer", "Job Work"))
                   AddJobCard(M, "Outward Buyer", "PR-2", "L2")
                   M.OutwardDCToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobOutDC
                   ' PR-2 and L2 are the reference and the cloth lot of the job card just saved.
                   ' The quantity is typed as 0 and then 4, so the zero is refused under the
                   ' cloth's name before 4 of the lot's 5 are taken.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Outward Buyer", "TextEdit7=OUT-1", "TextEdit18=PR-2", "TextEdit19=L2", "TextEdit20=0", "TextEdit20=4", "TextEdit18=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type Cloth QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   ' The join on jobdcid ties the sub row to challan OUT-1. Its lot must be L2 and
                   ' its quantity 4.
                   Assert.Equal(4D, CDec(Session.Scalar("SELECT joboutdcsub.qty FROM joboutdcsub INNER JOIN joboutdcmain ON joboutdcmain.jobdcid=joboutdcsub.jobdcid WHERE joboutdcmain.dcno='OUT-1' and joboutdcsub.lot='L2'")))
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM joboutdcmain WHERE dcno='OUT-1'"))
                   ' On recall the challan's first line shows the job card reference it was issued
                   ' against.
                   Assert.Equal("PR-2", F.DataGridView1.Item("partyrefnocol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM joboutdcmain WHERE dcno='OUT-1'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the job work bill, saved by default as a cash bill. It is posted, printed, recalled
    ''' and deleted, and its posting goes away with it.
    ''' </summary>
    <Fact>
    Public Sub JobWorkBillSavesACashBillPostsPrintsRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       Data("Bill Buyer", "Job Work")
                                       ' The income ledger the bill credits is created in the
                                       ' setup, before Main opens the bill screen.
                                       Picks.GroupLedger("Job Work Charges", "Job Work Income")
                                   End Sub).JobWorkBillToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobBill
                   ' Shirt is typed with a refused 0 quantity, then 4 at 15 each, giving 4 × 15 =
                   ' 60, the amount asserted below.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Bill Buyer", "TextEdit19=Shirt", "TextEdit20=0", "TextEdit20=4", "TextEdit22=15", "TextEdit19=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   ' The screen position of ComboBoxEdit6's top-left corner must lie inside the
                   ' on-screen client area of DataGridView2.
                   Assert.True(F.DataGridView2.RectangleToScreen(F.DataGridView2.ClientRectangle).Contains(F.ComboBoxEdit6.PointToScreen(Drawing.Point.Empty)), "The Add/Less box sits off its grid")
                   Assert.Equal(60D, CDec(Session.Scalar("SELECT billamount FROM jobbillmain WHERE customername='Bill Buyer'")))
                   Assert.Equal(60D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Job Work Charges'")))
                   ' The ledger row under the bill's transid must be Cash, which shows the bill
                   ' was saved as a cash bill without any choice being made.
                   Assert.Equal("Cash", Session.Scalar("SELECT ledgername FROM transdata WHERE transid = (SELECT transid FROM jobbillmain WHERE customername='Bill Buyer')"))
                   F.ToolStripButton4.PerformClick()
                   ' The print lands in TextBox1, which the next two assertions read.
                   F.ToolStripButton7.PerformClick()
                   Assert.Contains("Bill Buyer", F.TextBox1.Text)
                   ' The printed text must end with a "Total..." line carrying 60.00 twice,
                   ' followed by a rule of "=" signs and nothing else but whitespace.
                   Assert.Matches("Total\.\.\.\s+60\.00\s+60\.00\s+=+\s*$", F.TextBox1.Text)
                   F.ToolStripButton4.PerformClick()
                   ' The bill is recalled by jobbillrefno after the list is clicked a second time.
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT jobbillrefno FROM jobbillmain WHERE customername='Bill Buyer'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobbillmain WHERE customername='Bill Buyer'")))
                   ' Deleting the bill must also remove its credit to Job Work Charges.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgername='Job Work Charges'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the sub-order: a zero quantity is refused, then the order is saved with its raw item,
    ''' the raw code box is checked against the raw grid's z-order, and the order is recalled and
    ''' deleted.
    ''' </summary>
    <Fact>
    Public Sub SubOrderSavesAnOrderWithItsRawItemsRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   AddSubOrder(StockTests.Main(Sub() Data("Order Works", "Contractor")), "Order Works")
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("New JOB WORK ORDER SAVED Successfully..!!")
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT qty FROM subordermain WHERE contractorname='Order Works'")))
                   ' The raw item row is found through the join on suborderid under this
                   ' contractor, and its quantity must be the 5 typed for Cloth.
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT subordersub.qty FROM subordersub INNER JOIN subordermain ON subordermain.suborderid=subordersub.suborderid WHERE contractorname='Order Works' and subordersub.itemname='Cloth'")))
                   Dim F = Session.Forms.SubOrder
                   ' In a WinForms control collection a lower child index sits in front. The raw
                   ' code box must therefore have a smaller index than the grid to show over it.
                   Assert.True(F.Controls.GetChildIndex(F.TextEdit10) < F.Controls.GetChildIndex(F.DGVRaw), "The raw item code box sits under the raw items grid")
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT suborderno FROM subordermain WHERE contractorname='Order Works'"))
                   Assert.Equal("Order Works", F.TextEdit2.Text)
                   ' On recall the raw grid's first row must hold Cloth, under the column
                   ' itemnamecol2.
                   Assert.Equal("Cloth", F.DGVRaw.Item("itemnamecol2", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM subordermain WHERE contractorname='Order Works'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers a finished item set to 2 decimal places, ordered in a fractional quantity and then
    ''' recalled.
    ''' </summary>
    <Fact>
    Public Sub SubOrderRecallsTheFractionalQuantityOfASingleUnitItem()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       ' Yarn is added with code J03, and its decimal column is
                                       ' then set to 2 in the setup.
                                       Data("Yarn Works", "Contractor") : SalesTests.Item("J03", "Yarn", 30)
                                       Session.Scalar("UPDATE itemmaster SET decimal=2 WHERE itemcode='J03'")
                                   End Sub).SubOrderToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOrder
                   ' 2.5 is typed as the quantity. Recalled, it must come back as 2.50, padded to
                   ' the item's two decimals.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Yarn Works", "TextEdit18=J03", "TextEdit19=Yarn", "TextEdit20=2.5", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit23=5", "TextEdit10=")
                   F.SimpleButton1.PerformClick()
                   ' The recall fills the quantity box that the assertion below reads.
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT suborderno FROM subordermain WHERE contractorname='Yarn Works'"))
                   ' The item keeps 2 decimals: a whole number here would be saved again as the quantity.
                   Assert.Equal("2.50", F.TextEdit20.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the finished item list: an item picked there brings its own code, name and unit, even
    ''' when a code was typed before.
    ''' </summary>
    <Fact>
    Public Sub SubOrderTakesTheFinishedItemPickedInTheListWithItsCodeAndUnit()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Pick Works", "Contractor")).SubOrderToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOrder
                   ' J01 and the partial name "Sh" are set directly, and Down then opens the name
                   ' list from that box.
                   F.TextEdit18.Text = "J01" : F.TextEdit19.Text = "Sh"
                   Session.Press(F.TextEdit19, Keys.Down)
                   ' The code box is cleared while the name list is open, which lists every item; Cloth is picked there.
                   F.TextEdit18.Text = ""
                   ' RowOf finds the row whose ItemnameCol1 cell is Cloth. That cell becomes
                   ' current, so Enter picks Cloth and not the item on whichever row was current
                   ' before.
                   F.DGVItemMaster.CurrentCell = F.DGVItemMaster.Rows(Picks.RowOf(F.DGVItemMaster, "ItemnameCol1", "Cloth")).Cells("ItemnameCol1")
                   Session.Press(F.DGVItemMaster, Keys.Enter)
                   Assert.Equal("J02", F.TextEdit18.Text)
                   Assert.Equal("Cloth", F.TextEdit19.Text)
                   ' The unit box must be filled from the picked item as well as its code and
                   ' name.
                   Assert.Equal("Nos", F.ComboBoxEdit4.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers a raw item entered twice: the repeat is refused, and the same line then takes another
    ''' item.
    ''' </summary>
    <Fact>
    Public Sub SubOrderRefusesARawItemTwiceAndTakesAnotherOnThatLine()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Twice Works", "Contractor")).SubOrderToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOrder
                   ' The second raw line types J02 and Cloth again, which is refused. Shirt is
                   ' then typed as the name on that same line, with a quantity of 2.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Twice Works", "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit23=5", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit22=Shirt", "TextEdit23=2", "TextEdit10=")
                   Saw("Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                   F.SimpleButton1.PerformClick()
                   ' The refused Cloth leaves no code on its line, so the name list offers every item again.
                   Assert.Equal("J01", Session.Scalar("SELECT subordersub.itemcode FROM subordersub INNER JOIN subordermain ON subordermain.suborderid=subordersub.suborderid WHERE contractorname='Twice Works' and subordersub.itemname='Shirt'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SubOrderListPrintsEachOrderOnceOnPagesOf47()
        Ui.Run(Sub()
                   StockTests.Main().SubOrderToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOrder
                   ' Orders on a day of their own: 96 fill two pages of 47 and two rows of a third, 95 one row of it.
                   Dim Day = CompSetModule.CSFromDate.AddDays(5)
                   ' Order numbers run 901 to 996, with contractors "Lister 1" to "Lister 96", all
                   ' on the same day and in the current company and year.
                   For n = 1 To 96
                       Session.Scalar("INSERT INTO subordermain (suborderno, orderdate, contractorname, preparedby, iscompleted, compid, year) VALUES (@p0, @p1, @p2, '', 'False', @p3, @p4)", 900 + n, Day, "Lister " & n, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                   Next
                   ' Both ends of the date range are set to that day, so the list holds only these
                   ' inserted orders.
                   F.DateEdit5.DateTime = Day : F.DateEdit6.DateTime = Day
                   F.ToolStripButton4.PerformClick()
                   For Each Count In {96, 95}
                       ' On the first pass 996 is the highest number, so nothing is deleted. On
                       ' the second pass order 996, "Lister 96", is deleted, leaving 95.
                       Session.Scalar("DELETE FROM subordermain WHERE suborderno > @p0 and contractorname LIKE 'Lister %'", 900 + Count)
                       F.ToolStripButton6.PerformClick()
                       F.ToolStripButton7.PerformClick()
                       For n = 1 To Count
                           ' "\b" stops "Lister 1" from matching "Lister 10" to "Lister 19".
                           ' Exactly one match for each contractor shows that no order is repeated
                           ' or lost at a page break.
                           Assert.Equal(1, Text.RegularExpressions.Regex.Matches(F.TextBox1.Text, "Lister " & n & "\b").Count)
                       Next
                   Next
                   ' The inserted orders are removed, so later tests that list sub-orders do not
                   ' find them.
                   Session.Scalar("DELETE FROM subordermain WHERE contractorname LIKE 'Lister %'")
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the item issue screen, opened from the ItemReturn menu item as a SubOutDC form. A
    ''' challan issued straight to the contractor is saved, listed, recalled and deleted.
    ''' </summary>
    <Fact>
    Public Sub ItemIssueSavesADirectChallanToTheContractorRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Issue Works", "Contractor")).ItemReturnToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOutDC
                   ' Shirt with 10 and Stitching name the finished item. Cloth is typed with 0 and
                   ' then 5, so the zero is refused under the cloth's name.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Issue Works", "TextEdit7=OUT-9", "TextEdit22=Shirt", "TextEdit17=10", "ComboBoxEdit10=Stitching", "TextEdit19=Cloth", "TextEdit20=0", "TextEdit20=5", "TextEdit18=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type Cloth QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT suboutdcsub.qty FROM suboutdcsub INNER JOIN suboutdcmain ON suboutdcmain.subdcid=suboutdcsub.subdcid WHERE suboutdcmain.dcno='OUT-9' and suboutdcsub.itemname='Cloth'")))
                   ' A subbillid of 0 shows the new challan is not yet tied to any sub-order bill.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT subbillid FROM suboutdcmain WHERE dcno='OUT-9'")))
                   ' The challan list shows the saved challan.
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal("OUT-9", F.DataGridView3.Item("dcnocol", 0).Value)
                   ' The list button is clicked a second time before the recall, after
                   ' DataGridView3 has been read.
                   F.ToolStripButton4.PerformClick()
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM suboutdcmain WHERE dcno='OUT-9'"))
                   Assert.Equal("Shirt", F.TextEdit22.Text)
                   Assert.Equal("Cloth", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM suboutdcmain WHERE dcno='OUT-9'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers keyboard picking from the direct item list in the finished item box and in the line's
    ''' name box, and the refusal of an item already on another line.
    ''' </summary>
    <Fact>
    Public Sub ItemIssuePicksADirectItemFromItsListWithTheArrowKeysAndRefusesItAgainOnTheFirstRow()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Arrow Works", "Contractor")).ItemReturnToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOutDC
                   ' The fill stops when the direct item list is reached, leaving it ready for the
                   ' arrow keys below.
                   Entry.Fill(F, F.DGVAllItemMaster, "TextEdit2=Arrow Works", "TextEdit7=OUT-8")
                   ' In the finished item box and in the item name box alike, Down leaves the box for the direct pick list, Down again moves to its second item and Enter picks that.
                   Dim Second = F.DGVAllItemMaster.Item("itemnamecol2", 1).Value, First = F.DGVAllItemMaster.Item("itemnamecol2", 0).Value
                   For Each Key In {Keys.Down, Keys.Down, Keys.Enter}
                       ' Each key goes to whichever control Entry.Focused reports at that moment,
                       ' because Down moves focus from the box into the list.
                       Session.Press(Entry.Focused(F), Key) : Ui.Pump()
                   Next
                   Assert.Equal(Second, F.TextEdit22.Text)
                   ' Quantity and process fill out the finished item, and the fill stops at the
                   ' name box of the first line.
                   Entry.Fill(F, F.TextEdit19, "TextEdit17=10", "ComboBoxEdit10=Stitching")
                   For Each Key In {Keys.Down, Keys.Down, Keys.Enter}
                       Session.Press(Entry.Focused(F), Key) : Ui.Pump()
                   Next
                   Assert.Equal(Second, F.DataGridView1.Item("itemnamecol", 0).Value)
                   ' The first line takes quantity 5. The second line is then given First's name,
                   ' so First is already in use.
                   Entry.Fill(F, F.TextEdit19, "TextEdit20=5", "TextEdit18=")
                   Entry.Fill(F, F.TextEdit16, "TextEdit19=" & First)
                   ' Back on the first row, the first item of the list, now on the second row, is refused.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("itemcodecol", 0) : Ui.Pump()
                   Entry.Fill(F, F.TextEdit19, "TextEdit18=")
                   ' Typing First's name on row 0 and picking it with Down and Enter duplicates
                   ' row 1's item, which must be refused.
                   F.TextEdit19.Text = First : Ui.Pump()
                   For Each Key In {Keys.Down, Keys.Enter}
                       Session.Press(Entry.Focused(F), Key) : Ui.Pump()
                   Next
                   Saw("Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers recall order: a challan with other-party rows is recalled first, then one without
    ''' them, and the second must show an empty party grid.
    ''' </summary>
    <Fact>
    Public Sub ItemIssueRecallsAChallanWithoutOtherPartiesAfterOneWithThemAndShowsNoneOfTheirRows()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Party Works", "Contractor")).ItemReturnToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubOutDC
                   ' The shared values give both challans the same item lines. They differ only in
                   ' the number and, for OUT-6, the ticked party section.
                   Dim Challan = {"TextEdit2=Party Works", "TextEdit22=Shirt", "TextEdit17=10", "ComboBoxEdit10=Stitching", "TextEdit19=Cloth", "TextEdit20=5", "TextEdit18="}
                   ' Ticking CheckEdit1 opens the party section, where one row is entered for
                   ' Party Works with Stitching and two quantities of 2.
                   Entry.Fill(F, F.GroupControl5, Challan.Concat({"TextEdit7=OUT-6", "CheckEdit1=[x]", "TextEdit1=Party Works", "ComboBoxEdit7=Stitching", "TextEdit10=2", "TextEdit12=2", "TextEdit1="}).ToArray())
                   F.SimpleButton1.PerformClick()
                   Entry.Fill(F, F.GroupControl5, Challan.Concat({"TextEdit7=OUT-7"}).ToArray())
                   F.SimpleButton1.PerformClick()
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM suboutdcmain WHERE dcno='OUT-6'"))
                   ' On recall, OUT-6's party grid must show the party row it was saved with.
                   Assert.Equal("Party Works", F.DGVParty.Item("partynamecol1", 0).Value)
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM suboutdcmain WHERE dcno='OUT-7'"))
                   ' Recalled straight after OUT-6, OUT-7 must show no party rows at all, none
                   ' carried over from the challan loaded before it.
                   Assert.Equal(0, F.DGVParty.RowCount)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers receipt of finished shirts against a sub-order: a zero OK quantity is refused, then 8
    ''' received are saved, recalled and deleted.
    ''' </summary>
    <Fact>
    Public Sub InputDCSavesTheFinishedItemsReceivedAgainstTheOrderRecallsAndDeletesThemAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Receipt Works", "Contractor"))
                   AddSubOrder(M, "Receipt Works")
                   ' The extra "TextEdit20=0" is typed before the real quantity of 8, to produce
                   ' the OK quantity refusal checked next.
                   AddReceipt(M, "Receipt Works", "TextEdit20=0")
                   Saw("Please Type Shirt OK QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT subindcsub.qty FROM subindcsub INNER JOIN subindcmain ON subindcmain.subdcid=subindcsub.subdcid WHERE subindcmain.contractorname='Receipt Works' and subindcsub.itemname='Shirt'")))
                   ' A subbillid of 0 shows the receipt is not yet billed.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT subbillid FROM subindcmain WHERE contractorname='Receipt Works'")))
                   Dim F = Session.Forms.SubInDC
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM subindcmain WHERE contractorname='Receipt Works'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM subindcmain WHERE contractorname='Receipt Works'")))
               End Sub)
    End Sub

    ''' <summary>Two contractors share a name: the one picked in the list gives the address, though the name put into the box refills the list.</summary>
    <Fact>
    Public Sub InputDCTakesTheAddressOfTheContractorPickedWhenAnotherHasTheSameName()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       Data("Twin Works", "Contractor")
                                       ' AddParty is called a second time with the same name and
                                       ' returns the new party's id. Only that twin is given a
                                       ' street, so the two rows differ by address alone.
                                       Session.Scalar("UPDATE partymast SET street='9 South St' WHERE partyid=@p0", Picks.AddParty("Twin Works", "Contractor"))
                                   End Sub).InputDCToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubInDC
                   ' Typing "Twin" into the name box fills the party list with both contractors of
                   ' that name.
                   F.TextEdit2.Focus() : F.TextEdit2.Text = "Twin"
                   With F.PartyMastQueryDataGridView
                       ' The street is read from the list's second row before the pick, so the
                       ' assertion compares with the row actually picked.
                       Dim Street = .Item("streetcol", 1).Value
                       .CurrentCell = .Item("namecol", 1)
                       Session.Press(F.PartyMastQueryDataGridView, Keys.Enter)
                       Assert.Equal("Twin Works", F.TextEdit2.Text)
                       ' The address must come from the picked row, even though both rows put the
                       ' same name into the box.
                       Assert.Equal(Street, F.TextEdit3.Text)
                   End With
               End Sub)
    End Sub

    ''' <summary>The find list's print of 48 challans, one more than a page holds, prints every one of them.</summary>
    <Fact>
    Public Sub InputDCListPrintsEveryChallanOnItsPages()
        Ui.Run(Sub()
                   Dim Day As Date
                   StockTests.Main(Sub()
                                       Day = CompSetModule.CSFromDate.AddDays(3)
                                       For No = 1 To 48
                                           ' The 48 challans fall on a day of their own, with
                                           ' reference numbers 901 to 948 and challan numbers 1 to
                                           ' 48, all for 'Page Works'.
                                           Session.Scalar("INSERT INTO subindcmain (dcrefno, dcno, dcdate, contractorname, isbilled, billid, isselected, subbillid, compid, year) VALUES (@p0, @p1, @p2, 'Page Works', 'False', 0, 'False', 0, @p3, @p4)", 900 + No, CStr(No), Day, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                       Next
                                   End Sub).InputDCToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubInDC
                   ' The find list is opened before its dates are set to that day.
                   F.ToolStripButton4.PerformClick()
                   F.DateEdit5.DateTime = Day : F.DateEdit6.DateTime = Day
                   F.ToolStripButton11.PerformClick()
                   F.ToolStripButton7.PerformClick()
                   ' Exactly 48 matches of the contractor's name means every challan is printed,
                   ' with none dropped or repeated across the page break.
                   Assert.Equal(48, Text.RegularExpressions.Regex.Matches(F.TextBox1.Text, "Page Works").Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the sub-order bill saved as a credit bill. It is posted to the charge and contractor
    ''' ledgers, printed, recalled and deleted with its posting.
    ''' </summary>
    <Fact>
    Public Sub SubOrderBillSavesACreditBillPostsPrintsRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   ' The extra "TextEdit20=0" is typed before the quantity of 8, so the zero
                   ' quantity is refused first.
                   AddSubBill(StockTests.Main(Sub() Data("Bill Works", "Contractor")), "Bill Works", "TextEdit20=0")
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal("Credit Bill", Session.Scalar("SELECT creditcash FROM subbillmain WHERE contractorname='Bill Works'"))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT billamount FROM subbillmain WHERE contractorname='Bill Works'")))
                   ' The debit is limited to the entryrefno that matches the bill's transrefno, so
                   ' only this bill's 96 is counted on the charge ledger.
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Stitching Charges' and entryrefno=(SELECT transrefno FROM subbillmain WHERE contractorname='Bill Works')")))
                   ' The contractor's ledger is credited the full 96, the other side of the charge
                   ' debit.
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Bill Works'")))
                   Dim F = Session.Forms.SubBill
                   Assert.True(F.DataGridView2.RectangleToScreen(F.DataGridView2.ClientRectangle).Contains(F.ComboBoxEdit6.PointToScreen(Drawing.Point.Empty)), "The Add/Less box sits off its grid")
                   F.ToolStripButton4.PerformClick()
                   F.ToolStripButton7.PerformClick()
                   Assert.Contains("Bill Works", F.TextBox1.Text)
                   F.ToolStripButton4.PerformClick()
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT subbillrefno FROM subbillmain WHERE contractorname='Bill Works'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   ' After the delete no posting may remain on the contractor's ledger.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgername='Bill Works'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the sub-order bill with a taxed item: its duty ledger row is added in the Add/Less
    ''' grid and included in the bill amount.
    ''' </summary>
    <Fact>
    Public Sub SubOrderBillAddsTheTaxRowOfA5PercentItemToTheBillAmount()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       Data("Taxed Works", "Contractor")
                                       SalesTests.Item("J05", "Vest", 10, 5)
                                       ' The tax ledger is set up only when missing, and marked as
                                       ' a 5 VAT duty that is not a sales tax and not indirect.
                                       If CInt(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername='Input VAT 5'")) = 0 Then Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=5, dutytaxtype='VAT', dtissalestax='False', calcmethod='VAT Rate', indirectaffect='False' WHERE ledgerid=@p0", VoucherTests.Ledger("Input VAT 5", "Duties & Taxes"))
                                       Picks.GroupLedger("Stitching Charges", "Job Work Expense")
                                   End Sub).SubOrderBillToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubBill
                   ' Vest is typed at 8 × 12 = 96, and the fill stops at the ledger list, once the
                   ' tax row has been added.
                   FillCreditBill(F, F.LedMastQueryDataGridView, "TextEdit2=Taxed Works", "TextEdit26=CB-5", "TextEdit19=Vest", "TextEdit20=8", "TextEdit22=12", "TextEdit19=")
                   Assert.Equal("Input VAT 5", F.DataGridView2.Item("detailscol", 0).Value)
                   Assert.Equal(4.8D, CDec(F.DataGridView2.Item("amountcol1", 0).Value))
                   ' 5% of 96 is 4.8, so the bill amount must be 96 + 4.8 = 100.8.
                   Assert.Equal(100.8D, CDec(F.Label1.Text))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers purchase descriptions: a line's description is marked as taken when the bill is saved
    ''' and released when it is deleted.
    ''' </summary>
    <Fact>
    Public Sub SubOrderBillDeleteReleasesThePurchaseDescriptionItsLineTook()
        Ui.Run(Sub()
                   Try
                       AddSubBill(StockTests.Main(Sub()
                                                      Data("Described Works", "Contractor")
                                                      ' The two company settings are switched on, so the
                                                      ' bill line offers purchase descriptions.
                                                      Session.Scalar("UPDATE compmast SET salesdescfrpurchase='True', puritemdescription='True' WHERE compid=@p0", GeneralSetting.MyCompanyID)
                                                      ' The description is inserted for Shirt in every
                                                      ' company that has Shirt, starting unselected.
                                                      Session.Scalar("INSERT INTO purbilldetail (compid, itemid, description, isdescselected) SELECT compid, itemid, 'LOT-7', 'False' FROM itemmaster WHERE itemname='Shirt'")
                                                  End Sub), "Described Works", "ComboBoxEdit18=LOT-7")
                       Saw("Saved Successfully..!!")
                       ' Saving the bill with LOT-7 picked must mark that description as selected.
                       Assert.True(CBool(Session.Scalar("SELECT isdescselected FROM purbilldetail WHERE description='LOT-7'")))
                       Dim F = Session.Forms.SubBill
                       Recall(F.ComboBoxEdit1, Session.Scalar("SELECT subbillrefno FROM subbillmain WHERE contractorname='Described Works'"))
                       F.ToolStripButton2.PerformClick()
                       Saw("Deleted Successfully..!!")
                       ' Deleting the bill must clear the mark again.
                       Assert.False(CBool(Session.Scalar("SELECT isdescselected FROM purbilldetail WHERE description='LOT-7'")))
                   Finally
                       ' The Finally block turns the settings off and removes LOT-7 even when a
                       ' check fails, because compmast and purbilldetail are shared with later
                       ' tests.
                       Session.Scalar("UPDATE compmast SET salesdescfrpurchase='False', puritemdescription='False' WHERE compid=@p0", GeneralSetting.MyCompanyID)
                       Session.Scalar("DELETE FROM purbilldetail WHERE description='LOT-7'")
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers a repick on a bill line: when the new item is refused as a duplicate, the line keeps
    ''' the item it had.
    ''' </summary>
    <Fact>
    Public Sub SubOrderBillKeepsARowsItemWhenItsNewPickIsRefusedAsADuplicate()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       Data("Repick Works", "Contractor")
                                       Picks.GroupLedger("Stitching Charges", "Job Work Expense")
                                   End Sub).SubOrderBillToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubBill
                   ' Two lines are typed, Shirt and then Cloth, each 1 at 5. The fill stops at the
                   ' Add/Less box.
                   FillCreditBill(F, F.ComboBoxEdit6, "TextEdit2=Repick Works", "TextEdit26=CB-7", "TextEdit19=Shirt", "TextEdit20=1", "TextEdit22=5", "TextEdit19=Cloth", "TextEdit20=1", "TextEdit22=5", "TextEdit19=")
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("itemcodecol", 0)
                   Ui.Pump()
                   ' The code on row 0 is cleared and Enter moves on to the name box.
                   F.TextEdit18.Text = ""
                   Session.Press(F.TextEdit18, Keys.Enter)
                   Ui.Pump()
                   ' Typing Cloth, already on row 1, onto row 0 must be refused.
                   F.TextEdit19.Text = "Cloth"
                   Ui.Pump()
                   Session.Press(F.TextEdit19, Keys.Enter)
                   Ui.Pump()
                   Saw("Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                   ' After the refusal row 0 must still show Shirt and not be left blank.
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the sub-order payment: paying with no bill ticked is refused, a cash payment marks
    ''' the bill paid, holding and releasing the payment changes its posting, and deleting it
    ''' reopens the bill.
    ''' </summary>
    <Fact>
    Public Sub SubOrderPaymentPaysTheBillByCashRecallsAndDeletesItAndRefusesNoBillTicked()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Pay Works", "Contractor"))
                   AddSubBill(M, "Pay Works")
                   M.PaymentToolStripMenuItem1.PerformClick()
                   Dim F = Session.Forms.SubPayment
                   ' The party list must not overlap the party name box.
                   Assert.False(Entry.Overlap(F.PartyMastQueryDataGridView, F.TextEdit2))
                   ' An empty tick is entered before the ticked one. Both the refusal for no bill
                   ' selected and the save message are expected.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Pay Works", "TextEdit7=96", "ComboBoxEdit2=Billwise", "CheckEdit1=", "CheckEdit1=[x]")
                   F.SimpleButton3.PerformClick()
                   Saw("NO SINGLE SUB ORDER BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!")
                   Saw("Saved Successfully..!!")
                   ' The 96 bill must be marked as paid. The contractor is debited 96, and Cash is
                   ' credited 96 under voucher type "Sub Payment".
                   Assert.True(CBool(Session.Scalar("SELECT ispaid FROM subbillmain WHERE contractorname='Pay Works'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Pay Works'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Cash' and vouchertype='Sub Payment'")))
                   ' The payment held from the Hold Cheque panel, then released: its cash or bank ledger is credited again.
                   For Each Held In {True, False}
                       F.ToolStripButton10.PerformClick()
                       F.RadioGroup1.SelectedIndex = 1
                       ' Both dates are set to the payment's cheque date, so the panel lists this
                       ' payment.
                       F.DateEdit5.DateTime = CDate(Session.Scalar("SELECT chqdddate FROM subpayment WHERE contractorname='Pay Works'"))
                       F.DateEdit6.DateTime = F.DateEdit5.DateTime
                       F.SimpleButton4.PerformClick()
                       ' Each row is visited with Enter. Only Pay Works' row has its tick set to
                       ' Held, so other parties' payments are left as they were.
                       For Each Row As DataGridViewRow In F.DataGridView4.Rows
                           Session.Press(F.DateEdit7, Keys.Enter)
                           If Equals(Row.Cells("customernamecol4").Value, "Pay Works") Then F.CheckEdit3.Checked = Held
                           Session.Press(F.CheckEdit3, Keys.Enter)
                       Next
                       F.SimpleButton7.PerformClick()
                       ' The net credit on the payment's cash or bank ledger for its own
                       ' entryrefno must be 0 while held and 96 once released. COALESCE turns no
                       ' rows into 0.
                       Assert.Equal(If(Held, 0D, 96D), CDec(Session.Scalar("SELECT COALESCE(SUM(t.credit - t.debit), 0) FROM transdata t JOIN subpayment p ON t.ledgerid = p.bankcashledgerid and t.entryrefno = p.entryrefno WHERE p.contractorname='Pay Works' and t.vouchertype='Sub Payment'")))
                   Next
                   ' The payment number box is focused before the pick, as the user would reach
                   ' it.
                   F.ComboBoxEdit1.Focus()
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT paymentrefno FROM subpayment WHERE contractorname='Pay Works'")))
                   Assert.Equal("Pay Works", F.TextEdit2.Text)
                   F.ToolStripButton3.PerformClick()
                   Saw("DELETED Successfully..!!")
                   Assert.False(CBool(Session.Scalar("SELECT ispaid FROM subbillmain WHERE contractorname='Pay Works'")))
                   ' Deleting the payment must clear ispaid and reset the paid part of the bill to
                   ' 0.
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM subbillmain WHERE contractorname='Pay Works'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers editing a payment to leave out one of two bills: the left-out bill's paid part goes
    ''' back to 0.
    ''' </summary>
    <Fact>
    Public Sub SubOrderPaymentEditedToLeaveOutABillTakesItsAmountOffThatBill()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Split Works", "Contractor"))
                   VoucherTests.Ledger("Split Bank", "Bank Accounts")
                   AddSubBill(M, "Split Works")
                   ' A second bill, CB-2, also for 96, gives two bills totalling 192.
                   AddSubBill(M, "Split Works", "TextEdit26=CB-2")
                   M.PaymentToolStripMenuItem1.PerformClick()
                   Dim F = Session.Forms.SubPayment
                   ' Both bills are ticked, and 192 is paid from the bank ledger.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Split Works", "ComboBoxEdit8=Split Bank", "TextEdit7=192", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]", "CheckEdit1=[x]")
                   F.SimpleButton3.PerformClick()
                   Saw("Saved Successfully..!!")
                   Assert.Equal(192D, CDec(Session.Scalar("SELECT SUM(partamt) FROM subbillmain WHERE contractorname='Split Works'")))
                   ' Recalled, the payment is cut to 96 and the second bill's amount typed as 0.
                   F.ComboBoxEdit1.Focus()
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT paymentrefno FROM subpayment WHERE contractorname='Split Works'")))
                   F.TextEdit7.Text = "96"
                   Session.Press(F.TextEdit7, Keys.Enter)
                   ' The id of the second bill is kept, to check its paid part after the edit.
                   Dim Dropped = F.DataGridView1.Item("salesbillidcol", 1).Value
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("curamountcol", 1)
                   Ui.Pump()
                   F.TextEdit9.Text = "0"
                   Session.Press(F.TextEdit9, Keys.Enter)
                   ' The fill is given no values and only moves on through the form.
                   Entry.Fill(F, F.GroupControl5)
                   F.SimpleButton3.PerformClick()
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Split Works' and vouchertype='Sub Payment'")))
                   ' The left-out bill's partamt must be 0, while the two bills together keep 96.
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT partamt FROM subbillmain WHERE subbillid=@p0", Dropped)))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(partamt) FROM subbillmain WHERE contractorname='Split Works'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SubOrderPaymentRecalledKeepsItsBankLedger()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Bank Works", "Contractor"))
                   ' The ledger id is kept, to compare with the bankcashledgerid the saved payment
                   ' holds.
                   Dim Bank = VoucherTests.Ledger("Works Bank", "Bank Accounts")
                   AddSubBill(M, "Bank Works")
                   M.PaymentToolStripMenuItem1.PerformClick()
                   Dim F = Session.Forms.SubPayment
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Bank Works", "ComboBoxEdit8=Works Bank", "TextEdit7=96", "ComboBoxEdit2=Billwise", "CheckEdit1=", "CheckEdit1=[x]")
                   F.SimpleButton3.PerformClick()
                   Saw("Saved Successfully..!!")
                   ' The saved payment must point to this bank ledger's id.
                   Assert.Equal(Bank, CInt(Session.Scalar("SELECT bankcashledgerid FROM subpayment WHERE contractorname='Bank Works'")))
                   ' Recalled, the payment goes from its date to the ledger box and on, which keeps the saved bank.
                   F.ComboBoxEdit1.Focus()
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT paymentrefno FROM subpayment WHERE contractorname='Bank Works'")))
                   Session.Press(F.DateEdit1, Keys.Enter)
                   Session.Press(F.ComboBoxEdit8, Keys.Enter)
                   ' Moving on from the recalled date through the ledger box must leave the saved
                   ' bank in it.
                   Assert.Equal("Works Bank", F.ComboBoxEdit8.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SubOrderPaymentRefusesALedgerAddedTwiceInItsAdjustments()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Adjust Works", "Contractor"))
                   VoucherTests.Ledger("Adjust One", "Sundry Creditors") : VoucherTests.Ledger("Adjust Two", "Sundry Creditors")
                   ' Both ledgers are marked as not indirect before the payment screen opens.
                   Session.Scalar("UPDATE ledgermast SET indirectaffect='False' WHERE ledgername LIKE 'Adjust %'")
                   AddSubBill(M, "Adjust Works")
                   M.PaymentToolStripMenuItem1.PerformClick()
                   Dim F = Session.Forms.SubPayment
                   ' The repeat is on the third row, against the second.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Adjust Works", "TextEdit7=96", "ComboBoxEdit2=Billwise", "CheckEdit1=", "CheckEdit1=[x]", "TextEdit24=Adjust One", "TextEdit25=1", "TextEdit24=Adjust Two", "TextEdit25=1", "TextEdit24=Adjust Two")
                   ' Adding the same ledger a second time in the adjustments must raise this
                   ' refusal.
                   Saw("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the contractor's bill balance, shown in the party list and in the party ledger.
    ''' </summary>
    <Fact>
    Public Sub SubOrderPartyListAndLedgerShowTheContractorsBillBalance()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("List Works", "Contractor"))
                   AddSubBill(M, "List Works")
                   Saw("Saved Successfully..!!")
                   M.SubOrderPartyListToolStripMenuItem.PerformClick()
                   Dim L = Session.Forms.SubList
                   ' After the 96 credit bill, the contractor's row in the list must show "96.00
                   ' Cr".
                   Assert.Equal("96.00 Cr", L.DataGridView1.Item("curbalancecol", RowOf(L.DataGridView1, "contractornamecol", "List Works")).Value)
                   M.SubOrderPartyLedgerToolStripMenuItem.PerformClick()
                   Dim G = Session.Forms.SubLedger
                   G.ComboBoxEdit1.Focus()
                   Picks.Pick(G.ComboBoxEdit1, "List Works")
                   ' The ledger's second row must carry the bill's 96.00 as a credit.
                   Assert.Equal("96.00", G.DataGridView1.Item("creditcol", 1).Value)
               End Sub)
    End Sub

    ''' <summary>After a party's ledger, the all-contractors view of a day without entries shows no closing balance, not the party's.</summary>
    <Fact>
    Public Sub SubOrderPartyLedgerOfAllContractorsDropsTheLastPartysClosingBalance()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Even Works", "Contractor"))
                   AddSubBill(M, "Even Works")
                   M.SubOrderPartyLedgerToolStripMenuItem.PerformClick()
                   Dim G = Session.Forms.SubLedger
                   G.ComboBoxEdit1.Focus()
                   Picks.Pick(G.ComboBoxEdit1, "Even Works")
                   ' With Even Works picked, Label6 shows its closing balance of 96.00.
                   Assert.Equal("96.00", G.Label6.Text)
                   ' Both dates are set to the period's last date, the day the summary says has no
                   ' entries.
                   G.DateEdit1.DateTime = CompSetModule.CSToDate : G.DateEdit2.DateTime = CompSetModule.CSToDate
                   G.RadioGroup1.SelectedIndex = 0
                   ' With index 0 selected in the radio group, Label6 must read 0.00 and not keep
                   ' the party's 96.00.
                   Assert.Equal("0.00", G.Label6.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Covers the issue and receive list: the open order shows the quantity received against it.
    ''' </summary>
    <Fact>
    Public Sub IssueReceiveListShowsEachOpenOrderWithTheQuantityReceived()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Track Works", "Contractor"))
                   AddSubOrder(M, "Track Works")
                   ' The receipt takes 8 of the order's 10 shirts.
                   AddReceipt(M, "Track Works")
                   M.IssueReceiveListToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SubProFullList
                   F.ComboBoxEdit1.Focus()
                   Picks.Pick(F.ComboBoxEdit1, "Track Works")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   ' The OK quantity column must show the 8 received as the text "8".
                   Assert.Equal("8", F.DataGridView1.Item("okqtycol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub BillsDueListShowsUnpaidBillsAndThePaidOnesWithTheirDays()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       ' Two bills of 1500 are inserted: SB-1 unpaid with no paid
                                       ' date, and SB-2 paid with a paid date.
                                       For Each Bill In {New With {.No = "SB-1", .Paid = "False", .PaidOn = CObj(DBNull.Value)}, New With {.No = "SB-2", .Paid = "True", .PaidOn = CObj("06/12/2026")}}
                                           Session.Scalar("INSERT INTO subbillmain (subbillno, subbilldate, contractorname, billamount, ispaid, paiddate, compid) VALUES (@p0, '06/02/2026', 'Due Works', 1500, @p1, @p2, @p3)", Bill.No, Bill.Paid, Bill.PaidOn, GeneralSetting.MyCompanyID)
                                       Next
                                   End Sub).ToolStripMenuItem91.PerformClick()
                   ' ToolStripMenuItem91 opens the bills due list.
                   Dim F = Session.Forms.SubBillDueList
                   Assert.Equal("No", F.DataGridView1.Item("IsPaidCol", RowOf(F.DataGridView1, "BillNoCol", "SB-1")).Value)
                   ' The default view lists only unpaid bills, so paid SB-2 must be absent.
                   Assert.DoesNotContain(F.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) Equals(r.Cells("BillNoCol").Value, "SB-2"))
                   F.PaidBillsToolStripMenuItem.PerformClick()
                   ' After switching to paid bills, SB-2 must show "10 Days" in its due column,
                   ' from the two dates the insert gave it.
                   Assert.Equal("10 Days", F.DataGridView1.Item("DueCol", RowOf(F.DataGridView1, "BillNoCol", "SB-2")).Value)
               End Sub)
    End Sub

End Class
