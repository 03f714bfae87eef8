' Drives the voucher forms of the accounting program through Main's menu the way a keyboard user
' would, then checks the transdata rows they save, recall and delete. Every case seeds ledgers
' inside the set-up callback that MasterTests.Open takes before the form is used. Shared helpers
' build on one another: Ledger and CashLedger create accounts, Post writes finished entries
' straight to the table, TwoLines types a whole voucher, Posted reads the net result, and
' RecallSaveAndDelete takes a saved entry through edit and delete. Voucher, BalanceTurns,
' CreditBeyondADebitBalance and CashVoucher wrap these so each form is checked by the same steps,
' and the forms are found by control name rather than by type.
Imports easyaccount

''' <summary>The accounting vouchers, each opened from Main's menu.</summary>
Public Class VoucherTests
    ''' <summary>A ledger of the seeded company under a sub-group, with its row for the year; gives its ID.</summary>
    Friend Shared Function Ledger(ByVal Name As String, ByVal SubGroup As String, Optional ByVal Opening As Decimal = 0) As Integer
        ' The group comes from GrpMast, so the ledger lands in whatever top-level row of that
        ' sub-group the company has, and OUTPUT INSERTED.LedgerID hands the new ID back through
        ' the same statement. If more than one GrpMast row matched, one ledger per row would be
        ' inserted.
        Dim ID = Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) OUTPUT INSERTED.LedgerID SELECT @p0, GroupID, @p1, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE SubGroup = @p2 AND GroupName IS NULL AND CompID = @p1", Name, GeneralSetting.MyCompanyID, SubGroup)
        ' Every ledger opens on the Dr side with the given amount for the current year. Callers
        ' that need a Cr opening flip DrCr afterwards with their own UPDATE.
        Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) VALUES (@p0, @p1, @p2, 'Dr', @p3, 0, 'Dr', 'True')", ID, CompSetModule.CurAcYear, Opening, GeneralSetting.MyCompanyID)
        Return CInt(ID)
    End Function

    ''' <summary>Picks a ledger in the voucher grid's ledger editor as the keyboard does: its name, then Enter.</summary>
    Friend Shared Sub PickLedger(ByVal Editor As Control, ByVal Name As String)
        ' Setting the text first and then pressing Enter lets the form resolve the name itself, so
        ' a name the form does not know goes through the form's own handling.
        Editor.Text = Name
        Session.Press(Editor, Keys.Enter)
    End Sub

    <Fact>
    Public Sub JournalIsSavedRecalledAndDeleted()
        ' A, B are filled inside the set-up callback so the assertions can query by ledger ID, not
        ' by name.
        Ui.Run(Sub()
                   Dim A, B As Integer
                   MasterTests.Open(Function(M) M.ToolStripMenuItem52, Sub()
                                                                         A = Ledger("Journal First", "Sundry Debtors")
                                                                         B = Ledger("Journal Second", "Sales Account")
                                                                     End Sub)
                   ' A debit-first journal of 250, so the first ledger nets +250 and the second
                   ' -250.
                   TwoLines(Session.Forms.AcJournal, "Journal First", "Journal Second", "250", False)
                   Assert.Equal(250D, Posted("Journal", A))
                   Dim Frm = Session.Forms.AcJournal
                   ' OnClick is protected on Control, so it is reached through reflection.
                   ' Clicking is what fills the entry-number list before a pick.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm.ComboBoxEdit2, {EventArgs.Empty})
                   ' The entry number is read back from the saved rows, so the test never depends
                   ' on how the form numbers entries.
                   Picks.Pick(Frm.ComboBoxEdit2, CStr(Session.Scalar("SELECT entryrefno FROM transdata WHERE ledgerid = @p0", A)))
                   ' Grid row 2 is the second ledger's line, because each line is followed by its
                   ' balance row (row 0 first ledger, row 1 its balance).
                   Assert.Equal("Journal Second", Frm.DataGridView1.Item("DetailsCol", 2).Value)
                   Frm.ToolStripButton1.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   ' Both ledgers are new, so zero rows for either one shows the delete removed
                   ' every line of the entry.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid IN (@p0, @p1)", A, B)))
               End Sub)
    End Sub

    ''' <summary>Opening the side of a credit line while the debits still exceed the credits offers its own side again: the line keeps its amount.</summary>
    <Fact>
    Public Sub JournalSideAlreadyInUseKeepsTheLineAmount()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem52, Sub()
                                                                         Ledger("Side Kept Debtor", "Sundry Debtors")
                                                                         Ledger("Side Kept Sales", "Sales Account")
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcJournal
                   ' Enter on the date moves input on to the ledger box; each later step relies on
                   ' that order.
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Side Kept Debtor")
                   Frm.TextEdit2.Text = "250"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   ' Debits are 250 and the credit only 100, so the entry is still unbalanced when
                   ' the credit line is revisited.
                   PickLedger(Frm.TextEdit1, "Side Kept Sales")
                   Frm.TextEdit3.Text = "100"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   ' Column 0 of grid row 2 is the side cell of the Sales credit line; making it
                   ' current is what reopens the line for editing.
                   Frm.DataGridView1.CurrentCell = Frm.DataGridView1.Item(0, 2)
                   Assert.Equal(CompSetModule.CrBy, Frm.ComboBoxEdit1.Text)
                   ' Re-offering Cr/By on an already-credit line must not reset the 100 that was
                   ' typed.
                   Assert.Equal(100D, CDec(Frm.DataGridView1.Item("creditcol", 2).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub JournalShowsABalanceOnTheSideALineTurnsItTo()
        ' The journal case of BalanceTurns, run through its menu item and form.
        BalanceTurns(Function(M) M.ToolStripMenuItem52, Function() Session.Forms.AcJournal, "Journal")
    End Sub

    ''' <summary>
    ''' A line larger than its ledger's balance turns the balance to the line's side: 300 Cr debited
    ''' 1,200 shows 900.00 Dr, and 500 Dr credited 1,200 shows 700.00 Cr.
    ''' </summary>
    Private Shared Sub BalanceTurns(ByVal Item As Func(Of Main, ToolStripItem), ByVal Form As Func(Of Form), ByVal Prefix As String)
        Ui.Run(Sub()
                   MasterTests.Open(Item, Sub()
                                              ' The ledger is created with 300 on Dr, and the
                                              ' UPDATE turns that opening to 300 Cr before the
                                              ' form reads it.
                                              Session.Scalar("UPDATE LedgerMastYear SET DrCr = 'Cr' WHERE LedgerID = @p0", Ledger(Prefix & " Owed", "Sundry Creditors", 300))
                                              ' 500 Dr is left as created, so the second line
                                              ' starts from a debit balance.
                                              Ledger(Prefix & " Returns", "Purchase Return", 500)
                                          End Sub)
                   ' Form() is called again on each lookup, so controls are always found on the
                   ' form as it stands at that moment. Find searches nested containers, and (0)
                   ' throws if the name is missing.
                   Dim C = Function(Name As String) Form().Controls.Find(Name, True)(0)
                   Dim Grid = CType(C("DataGridView1"), DataGridView)
                   Session.Press(C("DateEdit1"), Keys.Enter)
                   PickLedger(C("TextEdit1"), Prefix & " Owed")
                   C("TextEdit2").Text = "1200"
                   Session.Press(C("TextEdit2"), Keys.Enter)
                   Assert.Equal("Cur Bal : 900.00 Dr", Grid.Item("DetailsCol", 1).Value)
                   PickLedger(C("TextEdit1"), Prefix & " Returns")
                   ' Nothing is typed in the credit box; Enter takes the amount the form balances
                   ' to, 1,200, so 500 Dr becomes 700 Cr on row 3.
                   Session.Press(C("TextEdit3"), Keys.Enter)
                   Assert.Equal("Cur Bal : 700.00 Cr", Grid.Item("DetailsCol", 3).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub NarrationListShowsTheNarrationsOfTheEntries()
        Ui.Run(Sub()
                   ' The entry is seeded directly with a known narration; ledger ID 0 and the name
                   ' X are enough because only the narration is listed.
                   MasterTests.Open(Function(M) M.NarrationListToolStripMenuItem, Sub() Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, narration, vouchertype, vouchername) VALUES (900, '04/02/2026', 'Dr', 'X', 1, 0, 0, @p0, 'True', @p1, 0, 'Paid rent for April', 'Journal', 'Journal')", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear))
                   Dim Frm = Session.Forms.Narration
                   ' A partial phrase is typed to show the list matches on the start of a
                   ' narration, not only on the whole text.
                   Frm.TextEdit1.Text = "Paid rent"
                   Assert.Equal("Paid rent for April", Frm.NarrationDataGridView.Item("ColNarration", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub CostCentreMasterAddsACostCentreAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem61)
                   Dim Frm = Session.Forms.CostCentreMast
                   ' With the name box still empty the first click must be refused with the
                   ' message.
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type COST CENTRE..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "Workshop"
                   Frm.SimpleButton1.PerformClick()
                   ' RowOf locates the row by its text, so the check holds wherever the grid sorts
                   ' the new name.
                   Assert.Equal("Workshop", Frm.CostCentMastDataGridView.Item("CostCentreCol", Picks.RowOf(Frm.CostCentMastDataGridView, "CostCentreCol", "Workshop")).Value)
                   ' Exactly one row shows the second click stored the name once and the refused
                   ' click stored nothing.
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM costcentmast WHERE costcentre = 'Workshop' AND compid = @p0", GeneralSetting.MyCompanyID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChequePrintKeepsTheChequeAndRefusesANoAmount()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem21)
                   Dim Frm = Session.Forms.ChqPrint
                   Frm.TextEdit1.Text = "Ravi Traders"
                   ' A payee alone is refused: the message asks for both payee and amount.
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type PAYEE NAME and AMOUNT..!!", Ui.Shown)
                   Frm.TextEdit2.Text = "1500"
                   Frm.SimpleButton1.PerformClick()
                   ' The preview text must carry the payee once the amount is filled in.
                   Assert.Contains("Ravi Traders", Frm.TextBox1.Text)
                   Assert.Equal(1500D, CDec(Session.Scalar("SELECT amount FROM chequeprint WHERE payee = 'Ravi Traders' AND compid = @p0", GeneralSetting.MyCompanyID)))
               End Sub)
    End Sub

    ''' <summary>
    ''' A two-line voucher typed as the keyboard does: the date, the first ledger with a zero amount
    ''' (refused) and then its amount, the second ledger (whose amount the form balances), the
    ''' narration, and Save. The first line is a credit line where the form opens on Cr/By.
    ''' </summary>
    Friend Shared Sub TwoLines(ByVal Frm As Form, ByVal First As String, ByVal Second As String, ByVal Amount As String, ByVal FirstIsCredit As Boolean)
        ' The form is reached only by control names, so the same typing works on every voucher
        ' form built with these names.
        Dim C = Function(Name As String) Frm.Controls.Find(Name, True)(0)
        Session.Press(C("DateEdit1"), Keys.Enter)
        PickLedger(C("TextEdit1"), First)
        ' TextEdit2 is the debit amount box and TextEdit3 the credit box; the first line uses
        ' whichever side FirstIsCredit chooses.
        Dim FirstAmount = C(If(FirstIsCredit, "TextEdit3", "TextEdit2"))
        FirstAmount.Text = "0"
        Session.Press(FirstAmount, Keys.Enter)
        ' The refusal names the side and the ledger, e.g. "Please Type DEBIT AMOUNT for Journal
        ' First..!!" for a debit-first journal.
        Assert.Contains("Please Type " & If(FirstIsCredit, "CREDIT", "DEBIT") & " AMOUNT for " & First & "..!!", Ui.Shown)
        FirstAmount.Text = Amount
        Session.Press(FirstAmount, Keys.Enter)
        Dim Balance = CType(C("DataGridView1"), DataGridView).Item("DetailsCol", 1) ' the first ledger's balance line, read whole
        ' The text, measured in the grid's font, must fit the cell's width so the balance is never
        ' cut off; the message on failure is the balance text itself.
        Assert.True(TextRenderer.MeasureText(CStr(Balance.Value), Balance.DataGridView.Font).Width <= Balance.Size.Width, CStr(Balance.Value))
        PickLedger(C("TextEdit1"), Second)
        ' Enter on the opposite amount box with nothing typed accepts the amount the form fills in
        ' to balance the first line.
        Session.Press(C(If(FirstIsCredit, "TextEdit2", "TextEdit3")), Keys.Enter)
        C("TextEdit4").Text = First & " entry" ' a narration of its own: a known one is offered again on Enter
        Session.Press(C("TextEdit4"), Keys.Enter)
        CType(C("SimpleButton1"), Button).PerformClick()
        ' Assert.Contains is used because earlier messages (the zero refusal) are still in
        ' Ui.Shown.
        Assert.Contains("Saved Successfully..!!", Ui.Shown)
    End Sub

    ''' <summary>What a voucher of the type saved on a ledger: its debit less its credit.</summary>
    Friend Shared Function Posted(ByVal VoucherType As String, ByVal LedgerID As Integer) As Decimal
        ' COALESCE turns "no rows" into 0 rather than a null. For a credit line of 400 the sum is
        ' 0 - 400 = -400.
        Return CDec(Session.Scalar("SELECT COALESCE(SUM(debit - credit), 0) FROM transdata WHERE vouchertype = @p0 AND ledgerid = @p1", VoucherType, LedgerID))
    End Function

    ''' <summary>Opens a voucher from Main with two new ledgers, types it, and checks both sides.</summary>
    Private Shared Sub Voucher(ByVal Item As Func(Of Main, ToolStripItem), ByVal Form As Func(Of Form), ByVal VoucherType As String,
                               ByVal FirstGroup As String, ByVal SecondGroup As String, ByVal FirstIsCredit As Boolean, Optional ByVal Recall As Boolean = True)
        Ui.Run(Sub()
                   Dim A, B As Integer
                   MasterTests.Open(Item, Sub()
                                              ' Ledger names are prefixed with the voucher type,
                                              ' so each form's case makes its own distinct pair.
                                              A = Ledger(VoucherType & " First", FirstGroup)
                                              B = Ledger(VoucherType & " Second", SecondGroup)
                                          End Sub)
                   TwoLines(Form(), VoucherType & " First", VoucherType & " Second", "400", FirstIsCredit)
                   ' A credit-first voucher puts -400 on the first ledger and +400 on the second;
                   ' a debit-first one the reverse.
                   Assert.Equal(If(FirstIsCredit, -400D, 400D), Posted(VoucherType, A))
                   Assert.Equal(If(FirstIsCredit, 400D, -400D), Posted(VoucherType, B))
                   ' Sales and Purchase pass Recall = False and stop after the posted amounts.
                   If Recall Then RecallSaveAndDelete(Form(), VoucherType, A, 2, VoucherType & " Second")
               End Sub)
    End Sub

    ''' <summary>
    ''' Recalls the entry from the entry-number list (ComboBoxEdit2, filled on click), saves it with
    ''' its narration changed (the edit path: old rows out, rows back) and deletes it.
    ''' </summary>
    Friend Shared Sub RecallSaveAndDelete(ByVal Frm As Form, ByVal VoucherType As String, ByVal A As Integer, ByVal Line As Integer, ByVal Name As String)
        ' Line is the grid row where Name is expected after a recall: 2 for the second ledger of a
        ' two-line voucher, 0 for the party line of a cash voucher.
        Dim C = Function(Ctl As String) Frm.Controls.Find(Ctl, True)(0)
        ' The first entryrefno found for the ledger under this voucher type is the one recalled,
        ' both times.
        Dim No = CStr(Session.Scalar("SELECT entryrefno FROM transdata WHERE vouchertype = @p0 AND ledgerid = @p1", VoucherType, A))
        ' Kept as a lambda because the entry is recalled twice, once before the edit and again
        ' before the delete.
        Dim Recall = Sub()
                         Dim EntryNo = C("ComboBoxEdit2")
                         GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(EntryNo, {EventArgs.Empty})
                         CType(EntryNo, DevExpress.XtraEditors.ComboBoxEdit).ShowPopup() ' the list the user opens, which the reset after a save disposes with the form's controls
                         ' Pick is handed the same ComboBoxEdit the popup was opened on.
                         Picks.Pick(CType(EntryNo, DevExpress.XtraEditors.ComboBoxEdit), No)
                         CType(EntryNo, DevExpress.XtraEditors.ComboBoxEdit).ClosePopup()
                     End Sub
        ' The count is taken with LIKE, so "%" counts every row of the entry and "%again" only
        ' those whose narration ends in "again".
        Dim Rows = Function(Narration As String) CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype = @p0 AND entryrefno = @p1 AND narration LIKE @p2", VoucherType, No, Narration))
        Recall()
        Assert.Equal(Name, CType(C("DataGridView1"), DataGridView).Item("DetailsCol", Line).Value)
        ' Taken before the edit, so the edited save can be shown to leave exactly as many rows as
        ' it replaced.
        Dim Saved = Rows("%")
        ' Cleared so that the save can be checked to show one message and nothing else.
        Ui.Shown.Clear()
        ' Appending keeps the narration distinct from any already known, so Enter does not swap in
        ' an offered one.
        C("TextEdit4").Text &= " again"
        Session.Press(C("TextEdit4"), Keys.Enter)
        CType(C("SimpleButton1"), Button).PerformClick()
        Assert.Equal({"Saved Successfully..!!"}, Ui.Shown)
        ' Equal counts mean every row of the entry carries the new narration and none were added
        ' twice or left behind.
        Assert.Equal(Saved, Rows("%again"))
        ' Recalled again before deleting, since after the save the form no longer shows the entry.
        Recall()
        ' The delete button is reached through ToolStrip1's items, because a tool strip button is
        ' not a child control that Controls.Find can reach.
        CType(Frm.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("ToolStripButton1").PerformClick()
        Assert.Contains("Deleted Successfully..!!", Ui.Shown)
        Assert.Equal(0, Rows("%"))
    End Sub

    <Fact>
    Public Sub PaymentIsSaved()
        ' Payment types its cash line first as a credit, so the cash ledger nets -400 and the
        ' creditor +400.
        Voucher(Function(M) M.ToolStripMenuItem55, Function() Session.Forms.AcPayment, "Payment", "Cash on Hand", "Sundry Creditors", True)
    End Sub

    ''' <summary>A credit of 1,200 on a ledger of 500 Dr: the balance line shows 700 on the Cr side (amounts compared as numbers, not as text).</summary>
    Private Shared Sub CreditBeyondADebitBalance(ByVal Item As Func(Of Main, ToolStripItem), ByVal Form As Func(Of Form), ByVal Name As String, ByVal Group As String)
        Ui.Run(Sub()
                   MasterTests.Open(Item, Sub() Ledger(Name, Group, 500))
                   Dim C = Function(Ctl As String) Form().Controls.Find(Ctl, True)(0)
                   Session.Press(C("DateEdit1"), Keys.Enter)
                   PickLedger(C("TextEdit1"), Name)
                   C("TextEdit3").Text = "1200"
                   Session.Press(C("TextEdit3"), Keys.Enter)
                   Assert.Equal("Cur Bal : 700.00 Cr", CType(C("DataGridView1"), DataGridView).Item("DetailsCol", 1).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub PaymentShowsACreditBeyondADebitBalanceAsCr()
        ' The payment form's case, with a bank ledger opened at 500 Dr.
        CreditBeyondADebitBalance(Function(M) M.ToolStripMenuItem55, Function() Session.Forms.AcPayment, "Payment Overdrawn", "Bank Accounts")
    End Sub

    ''' <summary>A payment of 128 lines (256 grid rows with their balance rows) is recalled whole.</summary>
    <Fact>
    Public Sub PaymentOf128LinesIsRecalled()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem55, Sub()
                                                                         ' Both ledgers are made in the set-up callback so
                                                                         ' the seeded rows exist before the form reads
                                                                         ' anything.
                                                                         Dim A = Ledger("Long Bank", "Bank Accounts"), B = Ledger("Long Creditor", "Sundry Creditors")
                                                                         For n = 1 To 64
                                                                             ' Each call writes one debit and one credit row
                                                                             ' under the same entry number, so 64 calls make 128
                                                                             ' lines in entry 910.
                                                                             Post("Payment", 910, New Date(2026, 4, 3), B, A, 5)
                                                                         Next
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcPayment
                   ' Clicking fills the entry-number list before the pick, as in the journal case.
                   CompanyUserTests.ClickOn(Frm.ComboBoxEdit2)
                   Picks.Pick(Frm.ComboBoxEdit2, "910")
                   ' Every saved line is shown with its balance row under it: 128 × 2 = 256 grid
                   ' rows.
                   Assert.Equal(256, Frm.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptIsSaved()
        ' Receipt types its cash line first as a debit, so cash nets +400 and the debtor -400.
        Voucher(Function(M) M.ToolStripMenuItem50, Function() Session.Forms.AcReceipt, "Receipt", "Cash on Hand", "Sundry Debtors", False)
    End Sub

    ''' <summary>
    ''' A debit larger than the cash ledger's credit balance (its opening, as the balance reads a
    ''' cash ledger) leaves a debit balance on the receipt's balance line; the ledger list for
    ''' recalling receipts (filled on click) offers their ledgers.
    ''' </summary>
    <Fact>
    Public Sub ReceiptShowsTheBalanceTurnedToDebitAndListsTheLedgersOfReceipts()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem50, Sub()
                                                                         ' Created at 500 Dr, yet the assertion below expects
                                                                         ' the form to show it as 500 Cr.
                                                                         Ledger("Turned Cash", "Cash on Hand", 500)
                                                                         ' Ledger is called inline, so the receipt rows under
                                                                         ' entry 801 point at the two new ledgers.
                                                                         Post("Receipt", 801, New Date(2026, 4, 6), Ledger("Receipts Cash", "Cash on Hand"), Ledger("Receipts Debtor", "Sundry Debtors"), 100)
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcReceipt
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Turned Cash")
                   Assert.Equal("Cur Bal : 500.00 Cr", Frm.DataGridView1.Item("DetailsCol", 1).Value)
                   Frm.TextEdit2.Text = "1000"
                   ' A 1,000 debit against the 500 Cr shown turns the balance to 500 Dr.
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Assert.Equal("Cur Bal : 500.00 Dr", Frm.DataGridView1.Item("DetailsCol", 1).Value)
                   CompanyUserTests.ClickOn(Frm.ComboBoxEdit3)
                   ' Items are compared as text, so the check does not depend on the type the list
                   ' stores.
                   Assert.Contains("Receipts Debtor", Frm.ComboBoxEdit3.Properties.Items.Cast(Of Object)().Select(Function(Item) Item.ToString()))
               End Sub)
    End Sub

    <Fact>
    Public Sub ContraIsSaved()
        ' Contra is typed debit-first on the bank ledger with cash on the credit side.
        Voucher(Function(M) M.ToolStripMenuItem51, Function() Session.Forms.AcContra, "Contra", "Bank Accounts", "Cash on Hand", False)
    End Sub

    ''' <summary>
    ''' An amount past a ledger's balance turns its side (Cr 500 less a debit of 1,200 is 700 Dr, Dr 500
    ''' less a credit of 1,200 is 700 Cr), and a recalled entry takes its credit with no debit typed first.
    ''' </summary>
    <Fact>
    Public Sub ContraShowsTheTurnedBalanceSideAndTakesACreditOnARecalledEntry()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem51, Sub()
                                                                         ' The bank ledger's 500 opening is flipped to Cr,
                                                                         ' while the deposit ledger stays 500 Dr.
                                                                         Session.Scalar("UPDATE ledgermastyear SET drcr = 'Cr' WHERE ledgerid = @p0", Ledger("Turned Bank", "Bank Accounts", 500))
                                                                         Ledger("Turned Deposit", "Bank Accounts", 500)
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcContra
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Turned Bank")
                   Frm.TextEdit2.Text = "1200"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Assert.Equal("Cur Bal : 700.00 Dr", Frm.DataGridView1.Item("DetailsCol", 1).Value)
                   PickLedger(Frm.TextEdit1, "Turned Deposit")
                   ' Enter with no amount typed takes the balancing 1,200 credit: 500 Dr less
                   ' 1,200 is 700 Cr on row 3.
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Assert.Equal("Cur Bal : 700.00 Cr", Frm.DataGridView1.Item("DetailsCol", 3).Value)
                   ' Enter on the narration with nothing typed, then Save, stores the entry so it
                   ' can be recalled.
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   CompanyUserTests.ClickOn(Frm.ComboBoxEdit2)
                   ' The lookup is by ledger name only; the name is unique among these seeded
                   ' ledgers.
                   Picks.Pick(Frm.ComboBoxEdit2, CStr(Session.Scalar("SELECT entryrefno FROM transdata WHERE ledgername = 'Turned Bank'")))
                   ' Column 3 of grid row 2 is a cell of the recalled credit line; making it
                   ' current reopens that line.
                   Frm.DataGridView1.CurrentCell = Frm.DataGridView1.Item(3, 2)
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   ' No "type a credit amount" refusal may appear on the recalled line even though
                   ' no debit was typed first in this session.
                   Assert.DoesNotContain(Ui.Shown, Function(m) m.StartsWith("Please Type CREDIT AMOUNT"))
                   ' GroupControl1 still showing means the form carried on with the entry rather
                   ' than stopping on a refusal.
                   Assert.True(Frm.GroupControl1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreditNoteIsSaved()
        ' Credit Note types the debtor first as a credit, so the debtor nets -400 and Sales Return
        ' +400.
        Voucher(Function(M) M.ToolStripMenuItem54, Function() Session.Forms.AcCrNote, "Credit Note", "Sundry Debtors", "Sales Return", True)
    End Sub

    ''' <summary>
    ''' A credit past a Dr balance shows the balance turned Cr, a debit past a Cr balance turned Dr; a tax
    ''' ledger replaced on its line by another leaves no tax type behind.
    ''' </summary>
    <Fact>
    Public Sub CreditNoteShowsTheTurnedBalanceSideAndDropsAReplacedTaxType()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem54, Sub()
                                                                         Ledger("Turned Debtor", "Sundry Debtors", 500)
                                                                         ' The ledger is marked as a VAT duty ledger at rate
                                                                         ' 5, so picking it sets a tax type on its line.
                                                                         Session.Scalar("UPDATE ledgermast SET isdutytax = 'True', dttax = 5, dutytaxtype = 'VAT', calcmethod = 'VAT Rate' WHERE ledgerid = @p0", Ledger("Turned Tax", "Sundry Debtors"))
                                                                         Session.Scalar("UPDATE ledgermastyear SET drcr = 'Cr' WHERE ledgerid = @p0", Ledger("Turned Return", "Sales Return", 500))
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcCrNote
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Turned Tax")
                   Frm.DataGridView1.CurrentCell = Frm.DataGridView1.Item(1, 0)
                   PickLedger(Frm.TextEdit1, "Turned Debtor")
                   Frm.TextEdit3.Text = "1200"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   ' The debtor opened 500 Dr; a 1,200 credit turns it to 700 Cr.
                   Assert.Equal("Cur Bal : 700.00 Cr", Frm.DataGridView1.Item("DetailsCol", 1).Value)
                   PickLedger(Frm.TextEdit1, "Turned Return")
                   ' The return ledger is 500 Cr; Enter takes the balancing 1,200 debit, giving
                   ' 700 Dr.
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Assert.Equal("Cur Bal : 700.00 Dr", Frm.DataGridView1.Item("DetailsCol", 3).Value)
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' An empty tax type on the saved debtor row shows nothing from the replaced tax
                   ' ledger was kept on the line.
                   Assert.Equal("", Session.Scalar("SELECT taxtype FROM transdata WHERE ledgername = 'Turned Debtor'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DebitNoteIsSaved()
        ' Debit Note types the creditor first as a debit, so it nets +400 and Purchase Return
        ' -400.
        Voucher(Function(M) M.ToolStripMenuItem58, Function() Session.Forms.AcDBNote, "Debit Note", "Sundry Creditors", "Purchase Return", False)
    End Sub

    <Fact>
    Public Sub DebitNoteShowsABalanceOnTheSideALineTurnsItTo()
        ' The debit note's case of BalanceTurns, with "Debit Note" as the ledger name prefix.
        BalanceTurns(Function(M) M.ToolStripMenuItem58, Function() Session.Forms.AcDBNote, "Debit Note")
    End Sub

    <Fact>
    Public Sub SalesVoucherIsSaved()
        ' Recall is False, so the sales case stops after checking the two posted amounts.
        Voucher(Function(M) M.ToolStripMenuItem53, Function() Session.Forms.AcSales, "Sales", "Sundry Debtors", "Sales Account", False, False)
    End Sub

    ''' <summary>
    ''' The sales voucher's recall lists (entry numbers, ledgers, the chosen ledger's entries) give
    ''' their connections back once filled: clicking them holds no connection to the server open.
    ''' </summary>
    <Fact>
    Public Sub SalesRecallListsGiveTheirConnectionsBack()
        Ui.Run(Sub()
                   ' Entry 961 is seeded so the recall lists have a buyer and an entry number to
                   ' show.
                   MasterTests.Open(Function(M) M.ToolStripMenuItem53, Sub() Post("Sales", 961, New Date(2026, 5, 12), Ledger("Recall List Buyer", "Sundry Debtors"), Ledger("Recall List Sales", "Sales Account"), 640))
                   Dim Frm = Session.Forms.AcSales
                   ' The same reflection click as elsewhere, kept as a lambda because three lists
                   ' are clicked twice.
                   Dim Click = Sub(Box As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
                   ' The sockets open to the server's port, as the system lists them.
                   Dim Port = Split(New SqlClient.SqlConnectionStringBuilder(Configuration.ConfigurationManager.AppSettings("MyConnectionString")).DataSource, ",")(1)
                   ' The port is written as four upper-case hex digits, as that file shows ports
                   ' (e.g. 1433 becomes "0599"). The data source must be "server,port", or index 1
                   ' throws.
                   Dim Held = Function() IO.File.ReadAllLines("/proc/net/tcp").Count(Function(L) L.Contains(":" & CInt(Port).ToString("X4") & " 01 "))
                   ' Emptying the pools and then running one query leaves a known baseline of
                   ' connections before any list is clicked.
                   SqlClient.SqlConnection.ClearAllPools()
                   Session.Scalar("SELECT 1")
                   Dim Before = Held()
                   ' A second round finds a list that held on to the one connection the pool had. A connection
                   ' that an earlier test left may be reclaimed meanwhile, so fewer is no fault.
                   For Round = 1 To 2
                       Click(Frm.ComboBoxEdit4)
                       Click(Frm.ComboBoxEdit5)
                       ' Picking the buyer is what lets ComboBoxEdit6 list that buyer's entries
                       ' when it is clicked.
                       Picks.Pick(Frm.ComboBoxEdit5, "Recall List Buyer")
                       Click(Frm.ComboBoxEdit6)
                   Next
                   ' Items are converted with CInt, so entry numbers are compared as numbers
                   ' whatever the list stores.
                   Assert.Contains(961, Frm.ComboBoxEdit6.Properties.Items.Cast(Of Object)().Select(Function(No) CInt(No)))
                   ' Any count from zero up to the baseline passes; only a rise, a connection held
                   ' by a list, fails.
                   Assert.InRange(Held(), 0, Before)
               End Sub)
    End Sub

    ''' <summary>Under regional settings with a decimal comma the sales voucher saves its amounts.</summary>
    <Fact>
    Public Sub SalesVoucherIsSavedUnderADecimalComma()
        Ui.Run(Sub()
                   ' GetCultureInfo returns a read-only culture, so it is cloned before its
                   ' separators are changed.
                   Dim Comma = CType(Globalization.CultureInfo.GetCultureInfo("en-GB").Clone(), Globalization.CultureInfo)
                   Comma.NumberFormat.NumberDecimalSeparator = ","
                   ' The group separator is moved to "." so it no longer collides with the new
                   ' decimal comma.
                   Comma.NumberFormat.NumberGroupSeparator = "."
                   Threading.Thread.CurrentThread.CurrentCulture = Comma
                   Dim A As Integer
                   MasterTests.Open(Function(M) M.ToolStripMenuItem53, Sub()
                                                                         A = Ledger("Comma Buyer", "Sundry Debtors")
                                                                         Ledger("Comma Sales", "Sales Account")
                                                                     End Sub)
                   ' "400,50" is typed as a user with this culture would, and must be read as
                   ' 400.5, not 40,050.
                   TwoLines(Session.Forms.AcSales, "Comma Buyer", "Comma Sales", "400,50", False)
                   Assert.Equal(400.5D, Posted("Sales", A))
               End Sub)
    End Sub

    ''' <summary>A credit larger than the ledger's debit balance leaves a credit balance on the sales voucher's balance line.</summary>
    <Fact>
    Public Sub SalesVoucherShowsTheBalanceTurnedToCredit()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem53, Sub()
                                                                         Ledger("Turned Buyer", "Sundry Debtors")
                                                                         ' The sales ledger opens 100 Dr, so the 400 credit
                                                                         ' it balances to leaves 300 Cr on row 3.
                                                                         Ledger("Turned Sales", "Sales Account", 100)
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcSales
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Turned Buyer")
                   Frm.TextEdit2.Text = "400"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Turned Sales")
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Assert.Equal("Cur Bal : 300.00 Cr", Frm.DataGridView1.Item("DetailsCol", 3).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' The sales list of 48 entries (96 lines, beyond two pages of 47) prints each line once and
    ''' the total of all the entries.
    ''' </summary>
    <Fact>
    Public Sub SalesListPrintsEachLineOnceOverThreePages()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem53, Sub()
                                                                         Dim Buyer = Ledger("Paged Buyer", "Sundry Debtors"), Sales = Ledger("Paged Sales", "Sales Account")
                                                                         For No = 901 To 948
                                                                             ' 48 entries of 10, numbered 901 to 948, each two
                                                                             ' lines: 96 lines and a total of 480.
                                                                             Post("Sales", No, New Date(2026, 5, 4), Buyer, Sales, 10)
                                                                         Next
                                                                         ' Both rows of entry 901 carry the marker narration,
                                                                         ' so the printed list can be searched for it.
                                                                         Session.Scalar("UPDATE transdata SET narration = 'Last of the list' WHERE vouchertype = 'Sales' AND entryrefno = 901")
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcSales
                   ' ToolStripButton3 switches to the list; the two dates bound the period,
                   ' ToolStripButton11 fills the list and ToolStripButton7 prints it into
                   ' TextBox1.
                   Frm.ToolStripButton3.PerformClick()
                   Frm.DateEdit2.DateTime = New Date(2026, 5, 1)
                   Frm.DateEdit3.DateTime = New Date(2026, 5, 31)
                   Frm.ToolStripButton11.PerformClick()
                   Frm.ToolStripButton7.PerformClick()
                   ' Split on the marker yields one more piece than there are occurrences, so
                   ' minus one counts it: it must appear exactly once across the pages.
                   Assert.Equal(1, Split(Frm.TextBox1.Text, "Last of the list").Length - 1)
                   ' The total must be the 480 of all 48 entries, padded with spaces after
                   ' "Total...".
                   Assert.Matches("Total\.\.\. +480\.00", Frm.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseVoucherIsSaved()
        ' Purchase types the creditor first as a credit, and stops before the recall like Sales.
        Voucher(Function(M) M.ToolStripMenuItem56, Function() Session.Forms.AcPurchase, "Purchase", "Sundry Creditors", "Purchase Account", True, False)
    End Sub

    <Fact>
    Public Sub PurchaseShowsACreditBeyondADebitBalanceAsCr()
        ' The purchase form's case, with a creditor opened at 500 Dr.
        CreditBeyondADebitBalance(Function(M) M.ToolStripMenuItem56, Function() Session.Forms.AcPurchase, "Purchase Overdrawn", "Sundry Creditors")
    End Sub

    ''' <summary>
    ''' Sales and purchase vouchers are recalled from the day book (Enter on the entry opens the voucher
    ''' with its lines) and deleted there.
    ''' </summary>
    <Fact>
    Public Sub SalesAndPurchaseVouchersAreRecalledFromTheDayBookAndDeleted()
        Ui.Run(Sub()
                   ' The IDs are kept by voucher type so each pass of the loop below can check
                   ' that its own two ledgers were cleared.
                   Dim IDs As New Dictionary(Of String, Integer())
                   MasterTests.Open(Function(M) M.DayBookToolStripMenuItem,
                                    Sub()
                                        IDs("Sales") = {Ledger("Recalled Debtor", "Sundry Debtors"), Ledger("Recalled Sales", "Sales Account")}
                                        IDs("Purchase") = {Ledger("Recalled Purchases", "Purchase Account"), Ledger("Recalled Creditor", "Sundry Creditors")}
                                        Post("Sales", 701, New Date(2026, 4, 6), IDs("Sales")(0), IDs("Sales")(1), 350)
                                        Post("Purchase", 702, New Date(2026, 4, 6), IDs("Purchase")(0), IDs("Purchase")(1), 150)
                                    End Sub)
                   Dim Book = Session.Forms.DayBookView
                   ' SimpleButton5 fills the day book grid with the seeded entries.
                   Book.SimpleButton5.PerformClick()
                   For Each Pair In {New With {.Type = "Sales", .Voucher = GetType(AcSales), .Second = "Recalled Sales"},
                                     New With {.Type = "Purchase", .Voucher = GetType(AcPurchase), .Second = "Recalled Creditor"}}
                       Dim Grid = Book.TransDataQueryDataGridView
                       ' The row is chosen by the second ledger's name, which is unique to each
                       ' entry.
                       Grid.CurrentCell = Grid.Item("LedgerNameCol", Picks.RowOf(Grid, "LedgerNameCol", Pair.Second))
                       Session.Press(Grid, Keys.Enter)
                       ' Enter opens a new voucher form; the last open form of that type is the
                       ' one just opened.
                       Dim Frm = Application.OpenForms.Cast(Of Form)().Last(Function(F) F.GetType() Is Pair.Voucher)
                       Dim Lines = CType(Frm.Controls.Find("DataGridView1", True)(0), DataGridView)
                       ' Row 2 holds the second line, below the first line and its balance row.
                       Assert.Equal(Pair.Second, Lines.Item("DetailsCol", 2).Value)
                       CType(Frm.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("ToolStripButton1").PerformClick()
                       Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                       Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid IN (@p0, @p1)", IDs(Pair.Type)(0), IDs(Pair.Type)(1))))
                       ' Cleared so the next pass's delete message is its own and not left over
                       ' from this one.
                       Ui.Shown.Clear()
                   Next
               End Sub)
    End Sub

    ''' <summary>The company's cash ledger (the first of Cash on Hand by name), made once.</summary>
    Friend Shared Function CashLedger() As Integer
        ' The lookup is by the name "Cash" within the company, so the first caller creates it and
        ' later ones reuse it.
        Dim ID = Session.Scalar("SELECT ledgerid FROM ledgermast WHERE ledgername = 'Cash' AND compid = @p0", GeneralSetting.MyCompanyID)
        ' Ledger puts a new one under Cash on Hand; a found ID is returned as it is.
        Return If(ID Is Nothing, Ledger("Cash", "Cash on Hand"), CInt(ID))
    End Function

    ''' <summary>A cash voucher of one line (the cash line is the form's own): a zero amount refused, then 300.</summary>
    Private Shared Sub CashVoucher(ByVal Item As Func(Of Main, ToolStripItem), ByVal Form As Func(Of Form), ByVal VoucherType As String,
                                   ByVal Group As String, ByVal Side As String)
        Ui.Run(Sub()
                   Dim Cash, Party As Integer, Before As Decimal
                   MasterTests.Open(Item, Sub()
                                              Cash = CashLedger()
                                              ' The shared cash ledger may already carry earlier
                                              ' postings of this type, so the amount before is
                                              ' kept and only the change is checked.
                                              Before = Posted(VoucherType, Cash)
                                              Party = Ledger(VoucherType & " Party", Group)
                                          End Sub)
                   Dim Frm = Form()
                   Dim C = Function(Name As String) Frm.Controls.Find(Name, True)(0)
                   Session.Press(C("DateEdit1"), Keys.Enter)
                   PickLedger(C("TextEdit1"), VoucherType & " Party")
                   ' On cash forms TextEdit2 is the single amount box, whichever side the party
                   ' line is on.
                   C("TextEdit2").Text = "0"
                   Session.Press(C("TextEdit2"), Keys.Enter)
                   ' The refusal names the side the form uses, e.g. "Please Type DEBIT AMOUNT for
                   ' Cash Payment Party..!!".
                   Assert.Contains("Please Type " & Side & " AMOUNT for " & VoucherType & " Party..!!", Ui.Shown)
                   C("TextEdit2").Text = "300"
                   Session.Press(C("TextEdit2"), Keys.Enter)
                   ' An empty ledger name with Enter ends the line entry and moves on to the
                   ' narration.
                   PickLedger(C("TextEdit1"), "")
                   Session.Press(C("TextEdit4"), Keys.Enter)
                   CType(C("SimpleButton1"), Button).PerformClick()
                   ' A payment debits the party (+300 on it, -300 on cash); a receipt credits it,
                   ' so the signs flip.
                   Dim Sign = If(Side = "DEBIT", 1D, -1D)
                   Assert.Equal(300D * Sign, Posted(VoucherType, Party))
                   ' Subtracting Before leaves only this voucher's effect on the shared cash
                   ' ledger.
                   Assert.Equal(-300D * Sign, Posted(VoucherType, Cash) - Before)
                   ' The balance line under the entry is shown only: the voucher is its cash line and the entry.
                   Assert.Equal(2, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype = @p0 AND entryrefno = (SELECT entryrefno FROM transdata WHERE vouchertype = @p0 AND ledgerid = @p1)", VoucherType, Party)))
                   ' The list of the entries (List) keeps the entry when read again with its Show button.
                   CType(C("ToolStrip1"), ToolStrip).Items("ToolStripButton3").PerformClick()
                   ' ToolStripButton11 on the second tool strip shows the list for the entry read
                   ' again.
                   CType(C("ToolStrip2"), ToolStrip).Items("ToolStripButton11").PerformClick()
                   Dim No = Session.Scalar("SELECT entryrefno FROM transdata WHERE vouchertype = @p0 AND ledgerid = @p1", VoucherType, Party)
                   ' Equals compares the cell value with the scalar as objects, so a type mismatch
                   ' fails instead of being converted.
                   Assert.Contains(CType(C("DataGridView3"), DataGridView).Rows.Cast(Of DataGridViewRow), Function(r) Equals(r.Cells("BillNoCol").Value, No))
                   ' Pressing the list button a second time returns to the entry view before the
                   ' recall, edit and delete.
                   CType(C("ToolStrip1"), ToolStrip).Items("ToolStripButton3").PerformClick()
                   RecallSaveAndDelete(Frm, VoucherType, Party, 0, VoucherType & " Party")
               End Sub)
    End Sub

    <Fact>
    Public Sub CashPaymentIsSaved()
        ' Payment debits an expense ledger against cash.
        CashVoucher(Function(M) M.ToolStripMenuItem93, Function() Session.Forms.AcCashPayment, "Cash Payment", "Indirect Expenses", "DEBIT")
    End Sub

    <Fact>
    Public Sub CashReceiptIsSaved()
        ' Receipt credits an income ledger against cash.
        CashVoucher(Function(M) M.ToolStripMenuItem94, Function() Session.Forms.AcCashReceipt, "Cash Receipt", "Indirect Incomes", "CREDIT")
    End Sub

    ''' <summary>File, Change Dr/Cr on a receipt line turns it to Dr and carries its credit amount into the debit column.</summary>
    <Fact>
    Public Sub CashReceiptChangeDrCrKeepsTheLineAmount()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem94, Sub()
                                                                         ' CashLedger is called for its side effect only, so
                                                                         ' the form has its cash line to use.
                                                                         CashLedger()
                                                                         Ledger("Side Change Hall Rent", "Indirect Incomes")
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcCashReceipt
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Side Change Hall Rent")
                   Frm.TextEdit2.Text = "300"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   ' Making cell (0,0) current selects the receipt line that the menu item acts
                   ' on.
                   Frm.DataGridView1.CurrentCell = Frm.DataGridView1.Item(0, 0)
                   Frm.ToolStripMenuItem4.PerformClick()
                   Assert.Equal("Dr", Frm.DataGridView1.Item(0, 0).Value)
                   Assert.Equal(300D, CDec(Frm.DataGridView1.Item("DebitCol", 0).Value))
                   ' Val reads the emptied credit cell as 0 without a parse error.
                   Assert.Equal(0D, Val(Frm.DataGridView1.Item("CreditCol", 0).Value))
               End Sub)
    End Sub

    ''' <summary>An amount past the ledger's balance on the other side turns the balance shown under the line to the amount's side.</summary>
    <Fact>
    Public Sub CashVouchersShowABalanceTurnedToTheOtherSide()
        ' The delegates are cast to concrete types so the two anonymous items share one type and
        ' can sit in one array.
        For Each Kind In {New With {.Item = CType(Function(M As Main) M.ToolStripMenuItem93, Func(Of Main, ToolStripItem)), .Form = CType(Function() Session.Forms.AcCashPayment, Func(Of Form)), .Group = "Indirect Expenses", .Was = "Cr", .Turned = "Dr"},
                          New With {.Item = CType(Function(M As Main) M.ToolStripMenuItem94, Func(Of Main, ToolStripItem)), .Form = CType(Function() Session.Forms.AcCashReceipt, Func(Of Form)), .Group = "Indirect Incomes", .Was = "Dr", .Turned = "Cr"}}
            ' Each kind runs its own Ui.Run, so the forms of the two kinds are kept apart.
            Ui.Run(Sub()
                       MasterTests.Open(Kind.Item, Sub()
                                                       CashLedger()
                                                       Dim ID = Ledger("Turned " & Kind.Group, Kind.Group, 500)
                                                       ' The payment's expense ledger starts at 500 Cr and
                                                       ' the receipt's income ledger at 500 Dr.
                                                       Session.Scalar("UPDATE ledgermastyear SET drcr = @p0 WHERE ledgerid = @p1", Kind.Was, ID)
                                                   End Sub)
                       Dim Frm = Kind.Form.Invoke()
                       Dim C = Function(Name As String) Frm.Controls.Find(Name, True)(0)
                       Session.Press(C("DateEdit1"), Keys.Enter)
                       PickLedger(C("TextEdit1"), "Turned " & Kind.Group)
                       C("TextEdit2").Text = "1500"
                       Session.Press(C("TextEdit2"), Keys.Enter)
                       ' 1,500 against 500 on the other side leaves 1,000, printed with a
                       ' thousands comma on the amount's side.
                       Assert.Equal("Cur Bal : 1,000.00 " & Kind.Turned, CType(C("DataGridView1"), DataGridView).Item("DetailsCol", 1).Value)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub CashAdjustmentPostsMonthlyCashPaymentsAndRefusesANoMinimum()
        Ui.Run(Sub()
                   Dim Expense As Integer
                   MasterTests.Open(Function(M) M.NewToolStripMenuItem5, Sub()
                                                                            CashLedger()
                                                                            Expense = Ledger("Adjusted Expense", "Indirect Expenses")
                                                                        End Sub)
                   Dim Frm = Session.Forms.AcAdjustment
                   ' Each date is set, then Enter moves input on to the next field in turn.
                   Frm.DateEdit1.DateTime = New Date(2026, 4, 1)
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   Frm.DateEdit4.DateTime = New Date(2026, 6, 30)
                   Session.Press(Frm.DateEdit4, Keys.Enter)
                   ' RadioGroup1 index 1 opens the amount fields that follow.
                   Frm.RadioGroup1.SelectedIndex = 1
                   Session.Press(Frm.RadioGroup1, Keys.Enter)
                   Frm.TextEdit5.Text = "0"
                   Session.Press(Frm.TextEdit5, Keys.Enter)
                   ' A zero minimum is refused before any other field is taken.
                   Assert.Contains("Please Type MINIMUM EXPENSE AMOUNT..!!", Ui.Shown)
                   Frm.TextEdit5.Text = "100"
                   Session.Press(Frm.TextEdit5, Keys.Enter)
                   Frm.TextEdit6.Text = "100"
                   Session.Press(Frm.TextEdit6, Keys.Enter)
                   ' RadioGroup2 index 0 is the schedule that uses the day typed in SpinEdit1.
                   Frm.RadioGroup2.SelectedIndex = 0
                   Session.Press(Frm.RadioGroup2, Keys.Enter)
                   Frm.SpinEdit1.Text = "5"
                   Session.Press(Frm.SpinEdit1, Keys.Enter)
                   ' Enter on CheckEdit1 moves on to the ledger box.
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Adjusted Expense")
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' With 100 in both amount boxes, the three months give three payments of 100,
                   ' posted as Cash Payment: 300 on the expense ledger.
                   Assert.Equal(300D, Posted("Cash Payment", Expense))
               End Sub)
    End Sub

    ''' <summary>A saved two-line entry as the vouchers store it (debit line, credit line).</summary>
    Friend Shared Sub Post(ByVal VoucherType As String, ByVal No As Integer, ByVal OnDate As Date, ByVal DrID As Integer, ByVal CrID As Integer, ByVal Amount As Decimal)
        ' slno 0 and 2 put the two lines in grid rows 0 and 2, leaving rows 1 and 3 for their
        ' balance rows.
        For Each Line In {New With {.ID = DrID, .Dr = Amount, .Cr = 0D, .Side = "Dr", .SlNo = 0}, New With {.ID = CrID, .Dr = 0D, .Cr = Amount, .Side = "Cr", .SlNo = 2}}
            ' Ledger name and company are copied from ledgermast by INSERT…SELECT, so an unknown
            ' ledger ID inserts nothing.
            Session.Scalar("INSERT INTO transdata (entryrefno, date, drcr, ledgername, debit, credit, ledgerid, compid, entrydirectly, year, slno, narration, taxtype, taxper, vouchertype, vouchername, refno, isselected, selid, selvtype, partamt) " &
                           "SELECT @p0, @p1, @p2, ledgername, @p3, @p4, ledgerid, compid, 'True', @p5, @p6, '', '', 0, @p7, @p7, '', 'False', 0, '', 0 FROM ledgermast WHERE ledgerid = @p8",
                           No, OnDate, Line.Side, Line.Dr, Line.Cr, CompSetModule.CurAcYear, Line.SlNo, VoucherType, Line.ID)
            ' Each ledger touched is flagged as modified in its year row.
            Session.Scalar("UPDATE ledgermastyear SET ismodified = 'True' WHERE ledgerid = @p0", Line.ID)
        Next
    End Sub

    <Fact>
    Public Sub CashAdjustmentMovesASundayToTheMondayOfItsOwnMonthOnly()
        Ui.Run(Sub()
                   Dim Expense As Integer
                   MasterTests.Open(Function(M) M.NewToolStripMenuItem5, Sub()
                                                                            CashLedger()
                                                                            Expense = Ledger("Sunday Expense", "Indirect Expenses")
                                                                        End Sub)
                   Dim Frm = Session.Forms.AcAdjustment
                   Frm.DateEdit1.DateTime = New Date(2026, 7, 1)
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   Frm.DateEdit4.DateTime = New Date(2026, 9, 30)
                   Session.Press(Frm.DateEdit4, Keys.Enter)
                   Frm.RadioGroup1.SelectedIndex = 1
                   Session.Press(Frm.RadioGroup1, Keys.Enter)
                   For Each Limit In {Frm.TextEdit5, Frm.TextEdit6}
                       Limit.Text = "100"
                       Session.Press(Limit, Keys.Enter)
                   Next
                   Frm.RadioGroup2.SelectedIndex = 0
                   Session.Press(Frm.RadioGroup2, Keys.Enter)
                   ' Day 12 from July to September: the 12th of July falls on a Sunday, the others
                   ' do not.
                   Frm.SpinEdit1.Text = "12"
                   Session.Press(Frm.SpinEdit1, Keys.Enter)
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Sunday Expense")
                   ' The narration box must be open once the ledger is picked, before Enter is
                   ' pressed in it.
                   Assert.True(Frm.TextEdit4.Visible)
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The Sunday moves only to Monday the 13th in July; August and September stay
                   ' on the 12th, three matching rows.
                   Assert.Equal(3, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid = @p0 AND date IN (@p1, @p2, @p3)", Expense, New Date(2026, 7, 13), New Date(2026, 8, 12), New Date(2026, 9, 12))))
               End Sub)
    End Sub

    <Fact>
    Public Sub CashAdjustmentSearchesEachLaterMonthForItsWeekdayFromTheFirst()
        Ui.Run(Sub()
                   Dim Expense As Integer
                   MasterTests.Open(Function(M) M.NewToolStripMenuItem5, Sub()
                                                                            CashLedger()
                                                                            Expense = Ledger("Monday Expense", "Indirect Expenses")
                                                                        End Sub)
                   Dim Frm = Session.Forms.AcAdjustment
                   ' The run starts mid-April, after the month's first Monday (the 6th).
                   Frm.DateEdit1.DateTime = New Date(2026, 4, 15)
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   Frm.DateEdit4.DateTime = New Date(2026, 6, 30)
                   Session.Press(Frm.DateEdit4, Keys.Enter)
                   Frm.RadioGroup1.SelectedIndex = 1
                   Session.Press(Frm.RadioGroup1, Keys.Enter)
                   For Each Limit In {Frm.TextEdit5, Frm.TextEdit6}
                       Limit.Text = "100"
                       Session.Press(Limit, Keys.Enter)
                   Next
                   ' RadioGroup2 index 1 schedules by a week of the month and a weekday, taken
                   ' from the two combo boxes.
                   Frm.RadioGroup2.SelectedIndex = 1
                   Session.Press(Frm.RadioGroup2, Keys.Enter)
                   Frm.ComboBoxEdit1.Text = "1st"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.ComboBoxEdit5.Text = "Monday"
                   Session.Press(Frm.ComboBoxEdit5, Keys.Enter)
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   PickLedger(Frm.TextEdit1, "Monday Expense")
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The first Mondays found after the start are the 4th of May and the 1st of
                   ' June, counted from each month's first day.
                   Assert.Equal(2, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid = @p0 AND date IN (@p1, @p2)", Expense, New Date(2026, 5, 4), New Date(2026, 6, 1))))
               End Sub)
    End Sub

    ''' <summary>A monthly day that rolls the first entry into the next month, and daily entries that skip a Sunday, stop at the end date.</summary>
    <Fact>
    Public Sub CashAdjustmentPostsNothingAfterItsEndDate()
        ' Monthly on the 12th from the 20th of April gives May and June (2); daily from the 1st to
        ' the 10th of July skips Sunday the 5th (9).
        For Each Kind In {New With {.Schedule = 0, .From = New Date(2026, 4, 20), .Till = New Date(2026, 6, 30), .Count = 2},
                          New With {.Schedule = 3, .From = New Date(2026, 7, 1), .Till = New Date(2026, 7, 10), .Count = 9}}
            Ui.Run(Sub()
                       Dim Expense As Integer
                       MasterTests.Open(Function(M) M.NewToolStripMenuItem5, Sub()
                                                                                CashLedger()
                                                                                Expense = Ledger("Ended Expense " & Kind.Schedule, "Indirect Expenses")
                                                                            End Sub)
                       Dim Frm = Session.Forms.AcAdjustment
                       Frm.DateEdit1.DateTime = Kind.From
                       Session.Press(Frm.DateEdit1, Keys.Enter)
                       Frm.DateEdit4.DateTime = Kind.Till
                       Session.Press(Frm.DateEdit4, Keys.Enter)
                       Frm.RadioGroup1.SelectedIndex = 1
                       Session.Press(Frm.RadioGroup1, Keys.Enter)
                       For Each Limit In {Frm.TextEdit5, Frm.TextEdit6}
                           Limit.Text = "100"
                           Session.Press(Limit, Keys.Enter)
                       Next
                       ' SpinEdit1 is filled for both kinds, but Enter is pressed in it only for
                       ' the monthly schedule.
                       Frm.SpinEdit1.Text = "12"
                       Frm.RadioGroup2.SelectedIndex = Kind.Schedule
                       Session.Press(Frm.RadioGroup2, Keys.Enter)
                       If Kind.Schedule = 0 Then Session.Press(Frm.SpinEdit1, Keys.Enter)
                       Session.Press(Frm.CheckEdit1, Keys.Enter)
                       PickLedger(Frm.TextEdit1, "Ended Expense " & Kind.Schedule)
                       Session.Press(Frm.TextEdit4, Keys.Enter)
                       Frm.SimpleButton1.PerformClick()
                       ' No row dated after the end date, whichever schedule ran.
                       Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid = @p0 AND date > @p1", Expense, Kind.Till)))
                       ' The exact count also rules out a missing day, on top of the end date
                       ' check.
                       Assert.Equal(Kind.Count, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgerid = @p0", Expense)))
                   End Sub)
        Next
    End Sub
End Class
