Imports easyaccount

''' <summary>Sub-contract orders and job work (issue 14), each opened from Main.</summary>
Public Class SubContractTests

    ''' <summary>A job work customer or sub-order contractor with its ledger, and two items: a finished one and its raw cloth.</summary>
    Private Shared Sub Data(ByVal Party As String, ByVal Type As String)
        SalesTests.Accounts() : SalesTests.Party(Party, Type) : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
    End Sub

    ''' <summary>A job card of Card Buyer for 10 shirts, with lot L1 of 5 cloth, made through JobCard as a user makes it.</summary>
    Private Shared Sub AddJobCard(ByVal M As Main)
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
                   Assert.Contains("Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!", Ui.Shown)
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT jobindcsub.qty FROM jobindcsub INNER JOIN jobindcmain ON jobindcmain.jobindcid=jobindcsub.jobindcid WHERE jobindcmain.dcno='IN-1' and jobindcsub.itemname='Cloth'")))
                   Recall(F.ComboBoxEdit1, Session.Scalar("SELECT dcrefno FROM jobindcmain WHERE dcno='IN-1'"))
                   Assert.Equal("Card Buyer", F.TextEdit2.Text)
                   Assert.Equal("Cloth", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM jobindcmain WHERE dcno='IN-1'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub JobCardSavesAnOrderWithItsRawLotsRecallsAndDeletesItAndRefusesAnEmptyReference()
        Ui.Run(Sub()
                   AddJobCard(StockTests.Main(Sub() Data("Card Buyer", "Job Work")))
                   Assert.Contains("Please Type PARTY REFERENCE NUMBER FOR THIS JOB CARD..!!", Ui.Shown)
                   Assert.Contains("New JOB WORK ORDER SAVED Successfully..!!", Ui.Shown)
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT qty FROM jobcardmain WHERE partyrefno='PR-1' and customername='Card Buyer'")))
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT qty FROM jobcardsub WHERE lot='L1' and itemname='Cloth'")))
                   Dim F = Session.Forms.JobCard
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit1, {EventArgs.Empty})
                   Picks.Pick(F.ComboBoxEdit1, CStr(Session.Scalar("SELECT jobcardno FROM jobcardmain WHERE partyrefno='PR-1'")))
                   Assert.Equal("Card Buyer", F.TextEdit2.Text)
                   Assert.Equal("L1", F.DGVRaw.Item("lotcol2", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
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
