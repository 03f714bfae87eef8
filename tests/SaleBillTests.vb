Imports easyaccount

''' <summary>Sale bills and retail (cash) bills (issue 10), each opened from Main.</summary>
Public Class SaleBillTests

    Private Shared Function Posted(ByVal Ledger As String, ByVal Column As String) As Decimal
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(" & Column & "), 0) FROM transdata WHERE ledgername=@p0", Ledger))
    End Function

    <Fact>
    Public Sub SaleBillSavesACreditBillPostsItAndRefusesAnEmptyBillNumber()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   SalesTests.Accounts() : SalesTests.Party("Ravi Traders", "Customer") : SalesTests.Item("S01", "Soap", 25)
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   Dim No = F.TextEdit26.Text
                   Entry.Fill(F, F.GroupControl5, "TextEdit26=", "TextEdit26=" & No, "TextEdit2=Ravi", "TextEdit19=Soap", "TextEdit20=2", "TextEdit19=")
                   Assert.Contains("Please Type SALES BILL NUMBER..!!", Ui.Shown)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(50D, CDec(Session.Scalar("SELECT billamount FROM salesbillmain WHERE customername='Ravi Traders'")))
                   Assert.Equal(50D, Posted("Ravi Traders", "debit"))
                   Assert.Equal(2D, CDec(Session.Scalar("SELECT qty FROM salesbilldetail WHERE itemname='Soap'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub RetailBillSavesACashBillIntoTheCashLedger()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                         SalesTests.Accounts() : SalesTests.Item("O11", "Oil Tin", 120)
                                                                                     End Sub)
                   Dim F = Entry.Opened(Of CashBill)()
                   Entry.Fill(F, F.GroupControl5, "TextEdit19=Oil Tin", "TextEdit20=3", "TextEdit19=")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Dim Bill = Session.Scalar("SELECT salesbillid FROM salesbilldetail WHERE itemname='Oil Tin'")
                   Assert.Equal("Cash Bill", Session.Scalar("SELECT creditcash FROM salesbillmain WHERE salesbillid=@p0", Bill))
                   Assert.Equal(360D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE ledgername='Cash' and drcr='Dr' and vouchertype='Sales' and entryrefno=(SELECT MAX(entryrefno) FROM transdata WHERE vouchertype='Sales')")))
               End Sub)
    End Sub
End Class
