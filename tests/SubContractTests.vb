Imports easyaccount

''' <summary>Sub-contract and job work (issue 14).</summary>
Public Class SubContractTests

    <Fact>
    Public Sub BillsDueListShowsUnpaidBillsAndThePaidOnesWithTheirDays()
        Ui.Run(Sub()
                   Session.SignIn()
                   For Each Bill In {New With {.No = "SB-1", .Paid = "False", .PaidOn = CObj(DBNull.Value)}, New With {.No = "SB-2", .Paid = "True", .PaidOn = CObj("06/12/2026")}}
                       Session.Scalar("INSERT INTO subbillmain (subbillno, subbilldate, contractorname, billamount, ispaid, paiddate, compid) VALUES (@p0, '06/02/2026', 'Raja Works', 1500, @p1, @p2, @p3)", Bill.No, Bill.Paid, Bill.PaidOn, GeneralSetting.MyCompanyID)
                   Next
                   Dim F = Session.Forms.SubBillDueList
                   F.Show()
                   Assert.Equal("No", F.DataGridView1.Item("IsPaidCol", RowOf(F.DataGridView1, "BillNoCol", "SB-1")).Value)
                   Assert.DoesNotContain(F.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) Equals(r.Cells("BillNoCol").Value, "SB-2"))
                   F.PaidBillsToolStripMenuItem.PerformClick()
                   Assert.Equal("10 Days", F.DataGridView1.Item("DueCol", RowOf(F.DataGridView1, "BillNoCol", "SB-2")).Value)
               End Sub)
    End Sub

End Class
