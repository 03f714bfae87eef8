Imports easyaccount

''' <summary>The accounting vouchers (issue 7), each opened from Main's menu.</summary>
Public Class VoucherTests
    ''' <summary>A ledger of the seeded company under a sub-group, with its row for the year; gives its ID.</summary>
    Friend Shared Function Ledger(ByVal Name As String, ByVal SubGroup As String, Optional ByVal Opening As Decimal = 0) As Integer
        Dim ID = Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) OUTPUT INSERTED.LedgerID SELECT @p0, GroupID, @p1, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE SubGroup = @p2 AND GroupName IS NULL AND CompID = @p1", Name, GeneralSetting.MyCompanyID, SubGroup)
        Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) VALUES (@p0, @p1, @p2, 'Dr', @p3, 0, 'Dr', 'True')", ID, CompSetModule.CurAcYear, Opening, GeneralSetting.MyCompanyID)
        Return CInt(ID)
    End Function

    ''' <summary>Picks a ledger in the voucher grid's ledger editor as the keyboard does: its name, then Enter.</summary>
    Friend Shared Sub PickLedger(ByVal Editor As Control, ByVal Name As String)
        Editor.Text = Name
        Session.Press(Editor, Keys.Enter)
    End Sub

    <Fact>
    Public Sub JournalIsSavedAndRefusesAZeroAmount()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim Dr = Ledger("Journal Dr Ledger", "Sundry Debtors"), Cr = Ledger("Journal Cr Ledger", "Sales Account")
                   Session.Forms.Main.Show()
                   Session.Forms.Main.ToolStripMenuItem52.PerformClick()
                   Dim Frm = Session.Forms.AcJournal
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Journal Dr Ledger")
                   Frm.TextEdit2.Text = "0"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Assert.Contains("Please Type DEBIT AMOUNT for Journal Dr Ledger..!!", Ui.Shown)
                   Frm.TextEdit2.Text = "250"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Journal Cr Ledger")
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Frm.TextEdit4.Text = "Journal test"
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE vouchertype='Journal' AND ledgerid=@p0", Dr)))
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE vouchertype='Journal' AND ledgerid=@p0", Cr)))
               End Sub)
    End Sub
End Class
