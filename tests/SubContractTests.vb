Imports easyaccount

''' <summary>Sub-contract orders and job work (issue 14), each opened from Main.</summary>
Public Class SubContractTests

    ''' <summary>The message box with this text was shown (the failure lists those that were).</summary>
    Friend Shared Sub Saw(ByVal Text As String)
        Assert.True(Ui.Shown.Contains(Text), Text & " was not shown; shown: " & String.Join(" | ", Ui.Shown))
    End Sub

    ''' <summary>A job work customer or sub-order contractor with its ledger, and two items: a finished one and its raw cloth.</summary>
    Friend Shared Sub Data(ByVal Party As String, ByVal Type As String)
        SalesTests.Accounts() : SalesTests.Party(Party, Type) : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
    End Sub

    ''' <summary>A job card of Card Buyer for 10 shirts, with lot L1 of 5 cloth, made through JobCard as a user makes it.</summary>
    Friend Shared Sub AddJobCard(ByVal M As Main)
        M.JobCardToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.JobCard
        Entry.Fill(F, F.GroupControl5, "TextEdit2=Card Buyer", "TextEdit1=", "TextEdit1=PR-1", "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit7=L1", "TextEdit23=5", "TextEdit10=")
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>Recalls a saved entry as the user does: a click on the number box lists the numbers, then one is picked.</summary>
    Private Shared Sub Recall(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit, ByVal Number As Object)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
        Picks.Pick(Box, CStr(Number))
    End Sub

    <Fact>
    Public Sub RawMaterialInwardSavesRecallsAndDeletesAChallanAndRefusesAnEmptyChallanNumber()
        Ui.Run(Sub()
                   StockTests.Main(Sub() Data("Card Buyer", "Job Work")).RawMaterialInwardToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobInDC
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Card Buyer", "TextEdit7=", "TextEdit7=IN-1", "TextEdit19=Cloth", "TextEdit20=5", "TextEdit19=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT jobindcsub.qty FROM jobindcsub INNER JOIN jobindcmain ON jobindcmain.jobindcid=jobindcsub.jobindcid WHERE jobindcmain.dcno='IN-1' and jobindcsub.itemname='Cloth'")))
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM jobindcmain WHERE dcno='IN-1'"))
                   Assert.Equal("Card Buyer", F.TextEdit2.Text)
                   Assert.Equal("Cloth", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobindcmain WHERE dcno='IN-1'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub OutwardDCSavesTheLotReturnedRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Card Buyer", "Job Work"))
                   AddJobCard(M)
                   M.OutwardDCToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobOutDC
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Card Buyer", "TextEdit7=OUT-1", "TextEdit18=PR-1", "TextEdit19=L1", "TextEdit20=0", "TextEdit20=4", "TextEdit18=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type Cloth QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(4D, CDec(Session.Scalar("SELECT joboutdcsub.qty FROM joboutdcsub INNER JOIN joboutdcmain ON joboutdcmain.jobdcid=joboutdcsub.jobdcid WHERE joboutdcmain.dcno='OUT-1' and joboutdcsub.lot='L1'")))
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM joboutdcmain WHERE dcno='OUT-1'"))
                   Assert.Equal("PR-1", F.DataGridView1.Item("partyrefnocol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM joboutdcmain WHERE dcno='OUT-1'")))
               End Sub)
    End Sub

    ''' <summary>A ledger under one of the seeded groups by its group name (Job Work Income, Job Work Expense).</summary>
    Private Shared Sub GroupLedger(ByVal Name As String, ByVal GroupName As String)
        Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) SELECT @p0, GroupID, @p1, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE GroupName = @p2 AND CompID = @p1", Name, GeneralSetting.MyCompanyID, GroupName)
        Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) SELECT LedgerID, @p0, 0, 'Dr', CompID, 0, 'Dr', 'True' FROM LedgerMast WHERE LedgerName = @p1", CompSetModule.CurAcYear, Name)
    End Sub

    <Fact>
    Public Sub JobWorkBillSavesACashBillPostsItRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       Data("Card Buyer", "Job Work")
                                       GroupLedger("Job Work Charges", "Job Work Income")
                                   End Sub).JobWorkBillToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.JobBill
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Card Buyer", "TextEdit19=Shirt", "TextEdit20=0", "TextEdit20=4", "TextEdit22=15", "TextEdit19=")
                   F.SimpleButton1.PerformClick()
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(60D, CDec(Session.Scalar("SELECT billamount FROM jobbillmain WHERE customername='Card Buyer'")))
                   Assert.Equal(60D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Job Work Charges'")))
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT jobbillrefno FROM jobbillmain WHERE customername='Card Buyer'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobbillmain")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgername='Job Work Charges'")))
               End Sub)
    End Sub

    ''' <summary>A sub-order to Raja Works for 10 shirts, with 5 cloth as its raw item, made through SubOrder as a user makes it.</summary>
    Friend Shared Sub AddSubOrder(ByVal M As Main)
        M.SubOrderToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubOrder
        Entry.Fill(F, F.GroupControl5, "TextEdit2=Raja Works", "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=0", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit23=5", "TextEdit10=")
        F.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub SubOrderSavesAnOrderWithItsRawItemsRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   AddSubOrder(StockTests.Main(Sub() Data("Raja Works", "Contractor")))
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("New JOB WORK ORDER SAVED Successfully..!!")
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT qty FROM subordermain WHERE contractorname='Raja Works'")))
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT qty FROM subordersub WHERE itemname='Cloth'")))
                   Dim F = Session.Forms.SubOrder
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT suborderno FROM subordermain WHERE contractorname='Raja Works'"))
                   Assert.Equal("Raja Works", F.TextEdit2.Text)
                   Assert.Equal("Cloth", F.DGVRaw.Item("itemnamecol2", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM subordersub")))
               End Sub)
    End Sub

    ''' <summary>5 cloth issued to Raja Works on a direct challan OUT-9 for 10 shirts, made through SubOutDC as a user makes it.</summary>
    Friend Shared Sub AddIssue(ByVal M As Main, ParamArray Values() As String)
        M.ItemReturnToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubOutDC
        Entry.Fill(F, F.GroupControl5, {"TextEdit2=Raja Works", "TextEdit7=OUT-9", "TextEdit22=Shirt", "TextEdit17=10", "ComboBoxEdit10=Stitching", "TextEdit19=Cloth"}.Concat(Values).Concat({"TextEdit20=5", "TextEdit18="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub ItemIssueSavesADirectChallanToTheContractorRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   AddIssue(StockTests.Main(Sub() Data("Raja Works", "Contractor")), "TextEdit20=0")
                   Saw("Please Type Cloth QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT suboutdcsub.qty FROM suboutdcsub INNER JOIN suboutdcmain ON suboutdcmain.subdcid=suboutdcsub.subdcid WHERE suboutdcmain.dcno='OUT-9' and suboutdcsub.itemname='Cloth'")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT subbillid FROM suboutdcmain WHERE dcno='OUT-9'")))
                   Dim F = Session.Forms.SubOutDC
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM suboutdcmain WHERE dcno='OUT-9'"))
                   Assert.Equal("Shirt", F.TextEdit22.Text)
                   Assert.Equal("Cloth", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM suboutdcmain")))
               End Sub)
    End Sub

    ''' <summary>8 shirts received from Raja Works against the sub-order on challan IN-9, made through SubInDC as a user makes it.</summary>
    Friend Shared Sub AddReceipt(ByVal M As Main, ParamArray Values() As String)
        M.InputDCToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubInDC
        Entry.Fill(F, F.GroupControl5, {"TextEdit2=Raja Works", "TextEdit7=IN-9", "TextEdit15=1", "TextEdit19=Shirt"}.Concat(Values).Concat({"TextEdit20=8", "TextEdit16=0", "TextEdit15="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub InputDCSavesTheFinishedItemsReceivedAgainstTheOrderRecallsAndDeletesThemAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Raja Works", "Contractor"))
                   AddSubOrder(M)
                   AddReceipt(M, "TextEdit20=0")
                   Saw("Please Type Shirt OK QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT subindcsub.qty FROM subindcsub INNER JOIN subindcmain ON subindcmain.subdcid=subindcsub.subdcid WHERE subindcmain.dcno='IN-9' and subindcsub.itemname='Shirt'")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT subbillid FROM subindcmain WHERE dcno='IN-9'")))
                   Dim F = Session.Forms.SubInDC
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM subindcmain WHERE dcno='IN-9'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM subindcmain")))
               End Sub)
    End Sub

    ''' <summary>Raja Works' credit bill CB-1 for 8 shirts at 12, charged to Stitching Charges, made through SubBill as a user makes it.</summary>
    Friend Shared Sub AddSubBill(ByVal M As Main, ParamArray Values() As String)
        GroupLedger("Stitching Charges", "Job Work Expense")
        M.SubOrderBillToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.SubBill
        F.ComboBoxEdit9.SelectedIndex = 1
        Entry.Fill(F, F.GroupControl5, {"TextEdit2=Raja Works", "TextEdit26=CB-1", "TextEdit19=Shirt"}.Concat(Values).Concat({"TextEdit20=8", "TextEdit22=12", "TextEdit19="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub SubOrderBillSavesACreditBillPostsItRecallsAndDeletesItAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   AddSubBill(StockTests.Main(Sub() Data("Raja Works", "Contractor")), "TextEdit20=0")
                   Saw("Please Type Shirt QUANTITY..!!")
                   Saw("Saved Successfully..!!")
                   Assert.Equal("Credit Bill", Session.Scalar("SELECT creditcash FROM subbillmain WHERE subbillno='CB-1'"))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT billamount FROM subbillmain WHERE subbillno='CB-1'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Stitching Charges'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Raja Works'")))
                   Dim F = Session.Forms.SubBill
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT subbillrefno FROM subbillmain WHERE subbillno='CB-1'"))
                   Assert.Equal("Shirt", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgername='Stitching Charges'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SubOrderPaymentPaysTheBillByCashRecallsAndDeletesItAndRefusesNoBillTicked()
        Ui.Run(Sub()
                   Dim M = StockTests.Main(Sub() Data("Raja Works", "Contractor"))
                   AddSubBill(M)
                   M.PaymentToolStripMenuItem1.PerformClick()
                   Dim F = Session.Forms.SubPayment
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Raja Works", "TextEdit7=96", "ComboBoxEdit2=Billwise", "CheckEdit1=", "CheckEdit1=[x]")
                   F.SimpleButton1.PerformClick()
                   Saw("NO SINGLE SUB ORDER BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!")
                   Saw("Saved Successfully..!!")
                   Assert.True(CBool(Session.Scalar("SELECT ispaid FROM subbillmain WHERE subbillno='CB-1'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE ledgername='Cash' and vouchertype='Sub Payment'")))
                   Assert.Equal(96D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Raja Works'")))
                   F.ComboBoxEdit1.Focus()
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT paymentrefno FROM subpayment")))
                   Assert.Equal("Raja Works", F.TextEdit2.Text)
                   F.ToolStripButton3.PerformClick()
                   Saw("DELETED Successfully..!!")
                   Assert.False(CBool(Session.Scalar("SELECT ispaid FROM subbillmain WHERE subbillno='CB-1'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub JobCardSavesAnOrderWithItsRawLotsRecallsAndDeletesItAndRefusesAnEmptyReference()
        Ui.Run(Sub()
                   AddJobCard(StockTests.Main(Sub() Data("Card Buyer", "Job Work")))
                   Saw("Please Type PARTY REFERENCE NUMBER FOR THIS JOB CARD..!!")
                   Saw("New JOB WORK ORDER SAVED Successfully..!!")
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT qty FROM jobcardmain WHERE partyrefno='PR-1' and customername='Card Buyer'")))
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT qty FROM jobcardsub WHERE lot='L1' and itemname='Cloth'")))
                   Dim F = Session.Forms.JobCard
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit1, {EventArgs.Empty})
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT jobcardno FROM jobcardmain WHERE partyrefno='PR-1'")))
                   Assert.Equal("Card Buyer", F.TextEdit2.Text)
                   Assert.Equal("L1", F.DGVRaw.Item("lotcol2", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Saw("Deleted Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobcardsub WHERE lot='L1'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BillsDueListShowsUnpaidBillsAndThePaidOnesWithTheirDays()
        Ui.Run(Sub()
                   StockTests.Main(Sub()
                                       For Each Bill In {New With {.No = "SB-1", .Paid = "False", .PaidOn = CObj(DBNull.Value)}, New With {.No = "SB-2", .Paid = "True", .PaidOn = CObj("06/12/2026")}}
                                           Session.Scalar("INSERT INTO subbillmain (subbillno, subbilldate, contractorname, billamount, ispaid, paiddate, compid) VALUES (@p0, '06/02/2026', 'Raja Works', 1500, @p1, @p2, @p3)", Bill.No, Bill.Paid, Bill.PaidOn, GeneralSetting.MyCompanyID)
                                       Next
                                   End Sub).ToolStripMenuItem91.PerformClick()
                   Dim F = Session.Forms.SubBillDueList
                   Assert.Equal("No", F.DataGridView1.Item("IsPaidCol", RowOf(F.DataGridView1, "BillNoCol", "SB-1")).Value)
                   Assert.DoesNotContain(F.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) Equals(r.Cells("BillNoCol").Value, "SB-2"))
                   F.PaidBillsToolStripMenuItem.PerformClick()
                   Assert.Equal("10 Days", F.DataGridView1.Item("DueCol", RowOf(F.DataGridView1, "BillNoCol", "SB-2")).Value)
               End Sub)
    End Sub

End Class
