' Each test opens one report, master or calculator form from Main's menu through MasterTests.Open,
' usually handing it a callback that first seeds ledgers, vouchers or bills. It then drives the
' form's buttons and reads the outcome from grids, the print text boxes, the database, an exported
' Excel workbook or the report viewers it opens. Sale, CreditBill and CashBookOf seed data, while
' Has and Reports read the results. The shared Exported field is filled only while a Harmony
' postfix on Workbooks.Add is patched in, and a test must unpatch it before another test runs.
Imports easyaccount

''' <summary>Financial statements and account reports, each opened from Main's menu.</summary>
Public Class ReportTests
    <Fact>
    Public Sub ServiceTaxMasterSavesAServiceAndRefusesAnEmptyName()
        ' The first click has both fields empty, so it must raise the name refusal. Only then are
        ' the code, name and a tax of 10 filled in and saved, and the test checks both the stmast
        ' row and the refreshed grid.
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ServiceTaxToolStripMenuItem)
                   Dim Frm = Session.Forms.STax
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SERVICE NAME..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "AD"
                   Frm.TextEdit2.Text = "Advertising"
                   Frm.TextEdit5.Text = "10"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT tax FROM stmast WHERE stname = 'Advertising'")))
                   Assert.Equal("Advertising", Frm.STMastQueryDataGridView.Item("STNameCol", Picks.RowOf(Frm.STMastQueryDataGridView, "STNameCol", "Advertising")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub TaxCalculatorsOpenFromMain()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.TDSToolStripMenuItem)
                   ' The C and A items of Main open two more calculators beside the TDS one. The
                   ' And in the assert does not short-circuit, so all three Visible flags are
                   ' read.
                   Session.Forms.Main.CToolStripMenuItem.PerformClick()
                   Session.Forms.Main.AToolStripMenuItem.PerformClick()
                   Assert.True(Session.Forms.CalcTDS.Visible And Session.Forms.CalcFBT.Visible And Session.Forms.CalcCapGain.Visible)
               End Sub)
    End Sub

    ''' <summary>A debtor and a sales ledger with one entry of 500 between them, named after the test.</summary>
    Private Shared Sub Sale(ByVal Name As String, ByVal No As Integer)
        ' Both ledgers take the caller's name as a prefix, so one test's rows never match
        ' another's. Each caller in this file passes a different voucher number. The debtor is
        ' debited 500 and the sales ledger is credited 500.
        VoucherTests.Post("Journal", No, New Date(2026, 4, 20), VoucherTests.Ledger(Name & " Debtor", "Sundry Debtors"), VoucherTests.Ledger(Name & " Sales", "Sales Account"), 500)
    End Sub

    Private Shared Function Has(ByVal Grid As DataGridView, ByVal NameCol As String, ByVal Name As String) As Boolean
        ' Cell text is trimmed before comparing, so indented report names still match. CStr of an
        ' empty cell trims to an empty string, and an empty grid gives False.
        Return Grid.Rows.Cast(Of DataGridViewRow).Any(Function(R) Trim(CStr(R.Cells(NameCol).Value)) = Name)
    End Function

    <Fact>
    Public Sub TrialBalanceListsTheLedgerAndBalances()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem47, Sub() Sale("Trial", 601))
                   Dim Frm = Session.Forms.TrialBal
                   ' The debtor's balance stands on the debit side, the sales ledger's on the credit side.
                   Dim Balance = Function(Name As String, Side As String) Frm.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(R) Trim(CStr(R.Cells("DetailsCol").Value)) = Name).Cells(Side).Value
                   Assert.Equal("500.00", Balance("Trial Debtor", "DebitCol"))
                   Assert.Equal("500.00", Balance("Trial Sales", "CreditCol"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TrialBalanceDetailsShowCreditsOnTheCreditSide()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem47, Sub()
                                                                          ' The creditor gets an opening of 300 whose side is
                                                                          ' then switched to Cr, with no entries posted. The
                                                                          ' journal credits 500 to a ledger under Capital
                                                                          ' Account, so that sub-group's credits lead.
                                                                          Session.Scalar("UPDATE LedgerMastYear SET DrCr = 'Cr' WHERE LedgerID = @p0", VoucherTests.Ledger("Opening Creditor", "Sundry Creditors", 300))
                                                                          VoucherTests.Post("Journal", 612, New Date(2026, 4, 20), VoucherTests.Ledger("Capital Drawer", "Sundry Debtors"), VoucherTests.Ledger("Capital Owner", "Capital Account"), 500)
                                                                      End Sub)
                   Dim Frm = Session.Forms.TrialBal
                   ' All Details adds the group and sub-group rows whose LedTotCol carries a Dr or
                   ' Cr suffix.
                   Frm.AllDetailsToolStripMenuItem.PerformClick()
                   Dim Row = Function(Name As String) Frm.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(R) Trim(CStr(R.Cells("DetailsCol").Value)) = Name)
                   ' A Cr opening with no entries stays on the credit side; a sub-group whose credits lead is marked Cr.
                   Assert.Equal("300.00", Row("Opening Creditor").Cells("CreditCol").Value)
                   Assert.Equal("500.00 Cr", Row("Capital Account").Cells("LedTotCol").Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub TrialBalancePrintLeavesThePreviewedPageInThePrintFolder()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem47, Sub() Sale("Paper", 606))
                   Dim Frm = Session.Forms.TrialBal
                   ' The first button previews the text into TextBox1, and SimpleButton1 prints
                   ' that text.
                   Frm.ToolStripButton1.PerformClick()
                   Dim Folder = "/tmp/easyaccount-print"
                   ' The folder's files are snapshotted before printing, so only a file created by
                   ' this print counts as the job.
                   Dim Before = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder), {})
                   Frm.SimpleButton1.PerformClick()
                   ' cmd.exe's stand-in puts the page into the print folder while the program goes on.
                   Dim Job As String = Nothing
                   ' The test polls up to 100 times at 100 ms, about ten seconds, because the page
                   ' is written while the program keeps running.
                   For i = 1 To 100
                       If IO.Directory.Exists(Folder) Then Job = IO.Directory.GetFiles(Folder, "*TBText.txt").Except(Before).FirstOrDefault()
                       If Job IsNot Nothing Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   Assert.NotNull(Job)
                   Dim Page = IO.File.ReadAllText(Job)
                   ' The printed page must be the previewed text byte for byte, plus one trailing
                   ' newline.
                   Assert.Equal(Frm.TextBox1.Text & Environment.NewLine, Page)
                   ' Lines are split on the LF character, so each line may keep a trailing CR,
                   ' which Contains ignores.
                   Assert.Contains("500.00", Page.Split(vbLf(0)).First(Function(Line) Line.Contains("Paper Debtor")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BalanceSheetShowsTheDebtorAmongTheAssets()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.BalanceSheetToolStripMenuItem, Sub() Sale("Sheet", 602))
                   ' The date editor must be hosted on the form's tool strip, not on the form
                   ' itself.
                   Assert.Same(Session.Forms.BalSheet.ToolStrip1, Session.Forms.BalSheet.DateEdit1.Parent)
                   ' Setting the date to the year's end puts the sale, posted earlier in the year,
                   ' inside the sheet.
                   Session.Forms.BalSheet.DateEdit1.DateTime = CompSetModule.CSToDate
                   Session.Forms.BalSheet.DetailedToolStripMenuItem.PerformClick()
                   Assert.True(Has(Session.Forms.BalSheet.DGVAssets, "AssetsCol", "Sheet Debtor"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProfitAndLossShowsTheSalesAmongTheIncomes()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ProfitLossAccountToolStripMenuItem, Sub()
                                                                                         Sale("Profit", 603)
                                                                                         ' Three journals of 120 each land under named
                                                                                         ' groups. Job Work Expense and Agent Commission are
                                                                                         ' debited and so fall among the expenses, while
                                                                                         ' Service Income is credited and falls among the
                                                                                         ' incomes.
                                                                                         VoucherTests.Post("Journal", 609, New Date(2026, 4, 21), Picks.GroupLedger("Tailoring Profit", "Job Work Expense"), VoucherTests.Ledger("Profit Worker", "Sundry Creditors"), 120)
                                                                                         VoucherTests.Post("Journal", 610, New Date(2026, 4, 21), VoucherTests.Ledger("Profit Client", "Sundry Debtors"), Picks.GroupLedger("Upkeep Profit", "Service Income"), 120)
                                                                                         VoucherTests.Post("Journal", 611, New Date(2026, 4, 21), Picks.GroupLedger("Commission Profit", "Agent Commission"), VoucherTests.Ledger("Profit Agent", "Sundry Creditors"), 120)
                                                                                     End Sub)
                   Assert.Same(Session.Forms.PLAc.ToolStrip1, Session.Forms.PLAc.DateEdit1.Parent)
                   Session.Forms.PLAc.ToolStripButton2.PerformClick()
                   Assert.True(Has(Session.Forms.PLAc.DGVIncome, "InAccountCol", "By Profit Sales"))
                   ' A named group's row holds the total of the ledgers listed under it, on either side and in either section.
                   For Each Side In {New With {.Grid = Session.Forms.PLAc.DGVExpense, .Col = "Ex", .Group = "Job Work Expense"}, New With {.Grid = Session.Forms.PLAc.DGVIncome, .Col = "In", .Group = "Service Income"}, New With {.Grid = Session.Forms.PLAc.DGVExpense, .Col = "Ex", .Group = "Agent Commission"}}
                       ' FindIndex gives -1 if the group is missing, and then Rows(At) throws,
                       ' failing the test.
                       Dim Rows = Side.Grid.Rows.Cast(Of DataGridViewRow).ToList()
                       Dim At = Rows.FindIndex(Function(R) Trim(CStr(R.Cells(Side.Col & "AccountCol").Value)) = Side.Group)
                       ' The ledger rows are those directly after the group row, up to the first
                       ' row whose type is not Ledger. For example, with only this test's ledger
                       ' under Service Income, the sum is 120.
                       Dim Ledgers = Rows.Skip(At + 1).TakeWhile(Function(R) CStr(R.Cells(Side.Col & "GrpTypeCol").Value) = "Ledger").Sum(Function(R) CDec(R.Cells(Side.Col & "AmountCol").Value))
                       ' At least 120 is expected, because other tests may have posted to the same
                       ' named group.
                       Assert.True(Ledgers >= 120D)
                       ' The group row's own amount must equal the sum of its ledgers, for example
                       ' 120 against 120.
                       Assert.Equal(Ledgers, CDec(Rows(At).Cells(Side.Col & "AmountCol").Value))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DayBookShowsTheDaysEntriesAndSearchesByAmount()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DayBookToolStripMenuItem, Sub() Sale("DayBook", 604))
                   Dim Frm = Session.Forms.DayBookView
                   ' The Show button's bounds must lie inside the group control's client area, so
                   ' the user can see it.
                   Assert.True(Frm.GroupControl1.ClientRectangle.Contains(Frm.SimpleButton5.Bounds))
                   Frm.SimpleButton5.PerformClick()
                   Assert.True(Has(Frm.TransDataQueryDataGridView, "LedgerNameCol", "DayBook Debtor"))
                   ' The amount search runs from 499 to 501 with these choices. Both lines of the
                   ' journal are 500, yet only the debtor's debit line is kept, so these options
                   ' match amounts on the debit side only.
                   Frm.RadioGroup1.SelectedIndex = 1
                   Frm.TextEdit1.Text = "499"
                   Frm.TextEdit2.Text = "501"
                   Frm.RadioGroup2.SelectedIndex = 0
                   Frm.SimpleButton4.PerformClick()
                   Assert.True(Has(Frm.TransDataQueryDataGridView, "LedgerNameCol", "DayBook Debtor"))
                   Assert.False(Has(Frm.TransDataQueryDataGridView, "LedgerNameCol", "DayBook Sales"))
               End Sub)
    End Sub

    ''' <summary>The workbook the day book's export adds, kept for the test to read its cells.</summary>
    Private Shared Exported As Microsoft.Office.Interop.Excel.Workbook

    ''' <summary>
    ''' Harmony hands the patched method's return value to a postfix parameter named __result. This
    ''' captures the workbook that the export creates.
    ''' </summary>
    Private Shared Sub WorkbookAdded(ByVal __result As Microsoft.Office.Interop.Excel.Workbook)
        Exported = __result
    End Sub

    ''' <summary>
    ''' On a day with no entries the opening cash balance is also the closing one, so the export
    ''' writes both amounts in the same column, as the screen shows the balance on that side.
    ''' </summary>
    <Fact>
    Public Sub DayBookExportsTheOpeningBalanceInTheColumnOfTheClosingBalance()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DayBookToolStripMenuItem, Sub()
                                                                             VoucherTests.CashLedger()
                                                                             ' The first active Cash on Hand ledger of the
                                                                             ' company, by name order, is taken as the cash side
                                                                             ' of the payment.
                                                                             Dim Cash = Session.Scalar("SELECT TOP 1 LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup = 'Cash on Hand' AND LedgerMast.Active = 'True' AND LedgerMast.CompID = @p0 ORDER BY LedgerMast.LedgerName", GeneralSetting.MyCompanyID)
                                                                             ' The payment of 1234.56 falls the day before the
                                                                             ' range viewed below, so that day has no entries but
                                                                             ' a non-zero opening cash balance.
                                                                             VoucherTests.Post("Payment", 649, New Date(2027, 3, 29), VoucherTests.Ledger("Export Expense", "Indirect Expenses"), CInt(Cash), 1234.56D)
                                                                         End Sub)
                   Dim Frm = Session.Forms.DayBookView
                   Frm.DateEdit1.DateTime = New Date(2027, 3, 30)
                   Frm.DateEdit2.DateTime = New Date(2027, 3, 30)
                   Frm.SimpleButton5.PerformClick()
                   Dim Patcher As New HarmonyLib.Harmony("DayBookExport")
                   ' Workbooks.Add is patched only for the duration of the export click. The
                   ' Finally block removes the patch even if the export throws, so no later test
                   ' records workbooks.
                   Patcher.Patch(GetType(Microsoft.Office.Interop.Excel.Workbooks).GetMethod("Add"), postfix:=New HarmonyLib.HarmonyMethod(GetType(ReportTests).GetMethod("WorkbookAdded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)))
                   Try
                       Frm.ToolStripButton4.PerformClick()
                   Finally
                       Patcher.UnpatchAll("DayBookExport")
                   End Try
                   ' Row 6 holds the opening balance, under the header row 5.
                   Dim Sheet = Exported.ActiveSheet
                   ' Rows 7 to 16 are searched for the closing label in column 2, and First throws
                   ' if the export wrote none there.
                   Dim Closing = Enumerable.Range(7, 10).First(Function(Row) CStr(Sheet.Cells(Row, 2).Value) = "CLOSING BALANCE...")
                   ' If the opening row's column 3 is empty, its amount is taken from column 4.
                   ' The closing balance must then sit in that same column with the same value.
                   Dim Side = If(Sheet.Cells(6, 3).Value Is Nothing, 4, 3)
                   Assert.NotNull(Sheet.Cells(6, Side).Value)
                   Assert.Equal(Sheet.Cells(6, Side).Value, Sheet.Cells(Closing, Side).Value)
               End Sub)
    End Sub

    ''' <summary>The two lines of one day after the start date print under the last page's total alone, with no day's total between them.</summary>
    <Fact>
    Public Sub DayBookPrintTotalsADayOnlyWhenTheDateChanges()
        Ui.Run(Sub()
                   ' The journal of 300 is dated the second day of the two-day range shown below.
                   MasterTests.Open(Function(M) M.DayBookToolStripMenuItem, Sub() VoucherTests.Post("Journal", 652, New Date(2027, 3, 26), VoucherTests.Ledger("Print Day Debtor", "Sundry Debtors"), VoucherTests.Ledger("Print Day Sales", "Sales Account"), 300))
                   Dim Frm = Session.Forms.DayBookView
                   Frm.DateEdit1.DateTime = New Date(2027, 3, 25)
                   Frm.DateEdit2.DateTime = New Date(2027, 3, 26)
                   Frm.SimpleButton5.PerformClick()
                   ' The debit and credit lines of the one journal make the two grid rows.
                   Assert.Equal(2, Frm.TransDataQueryDataGridView.RowCount)
                   Frm.ToolStripButton2.PerformClick()
                   ' Splitting on the label gives one more part than there are occurrences. For
                   ' example, text holding the label once splits into 2 parts, giving 1.
                   Assert.Equal(1, Split(Frm.TextBox1.Text, "Closing Balance...").Length - 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub CashBookShowsTheCashEntriesAndRefusesFromAfterTo()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem60, Sub() VoucherTests.Post("Cash Receipt", 605, New Date(2026, 4, 21), VoucherTests.CashLedger(), VoucherTests.Ledger("Cash Book Party", "Sundry Debtors"), 200))
                   Dim Frm = Session.Forms.CashBook
                   Assert.True(Has(Frm.TransDataDataGridView, "DetailsCol", "Cash Book Party"))
                   ' The From date is set one day after To, and the Enter on the From editor
                   ' triggers the date check.
                   Frm.DateEdit1.DateTime = Frm.DateEdit2.DateTime.AddDays(1)
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   Assert.Contains("Please Select Proper FROM - TO Date..!!", Ui.Shown)
               End Sub)
    End Sub

    ''' <summary>A customer (with its debtor ledger) and one unpaid credit bill of 900 to it; gives the ledger's ID.</summary>
    Private Shared Function CreditBill(ByVal Customer As String) As Integer
        ' The party's debtor ledger is read back from partymast, because the bill row needs both
        ' IDs.
        Dim PartyID = Picks.AddParty(Customer, "Customer")
        Dim LedgerID = CInt(Session.Scalar("SELECT ledgerid FROM partymast WHERE partyid = @p0", PartyID))
        ' The bill is a credit bill of 900 with payment not received, for the current company and
        ' accounting year, so it counts as unpaid.
        Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, isotherbill, ispaymentrecd, compid, year) VALUES (71, '04/25/2026', @p0, @p1, @p2, 'Credit Bill', 900, 'False', 'False', @p3, @p4)",
                       PartyID, LedgerID, Customer, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
        Return LedgerID
    End Function

    <Fact>
    Public Sub SalesLedgerShowsTheCustomersUnpaidBills()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesLedgerToolStripMenuItem, Sub() CreditBill("Ledger Customer"))
                   Dim Frm = Session.Forms.SalesLedger
                   Picks.Pick(Frm.ComboBoxEdit1, "Ledger Customer")
                   ' The amount shows in the grid with two decimals, as 900.00.
                   Assert.Equal("900.00", Frm.DataGridView1.Item("BillAmountCol", Picks.RowOf(Frm.DataGridView1, "NameCol", "Ledger Customer")).Value)
                   ' The print counts each bill once, so it closes on the grid's total balance: the TOTAL AMOUNT row is not a bill.
                   Frm.ToolStripButton2.PerformClick()
                   ' The last grid row holds the total balance. The print's closing line, with
                   ' trailing spaces removed, must end with a space followed by that value.
                   Assert.EndsWith(" " & CStr(Frm.DataGridView1.Item("BalAmtCol", Frm.DataGridView1.RowCount - 1).Value), Frm.TextBox1.Text.Split(vbLf(0)).First(Function(Line) Line.Contains("Closing Balance...")).TrimEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseLedgerShowsTheUnpaidBills()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.PurchaseLedgerToolStripMenuItem,
                                    Sub() Session.Scalar("INSERT INTO purbillmain (purchasedate, purbillno, purbillrefno, supplierid, suppliername, creditcash, subtotal, billamount, partamt, ispaid, compid, year) VALUES ('04/26/2026', 'P-71', 71, @p0, 'Ledger Supplier', 'Credit Bill', 650, 650, 0, 'False', @p1, @p2)",
                                                         Picks.AddParty("Ledger Supplier", "Supplier"), GeneralSetting.MyCompanyID, CompSetModule.CurAcYear))
                   Dim Grid = Session.Forms.PurLedger.DataGridView1
                   Assert.Equal("P-71", Grid.Item("BillNoCol", Picks.RowOf(Grid, "NameCol", "Ledger Supplier")).Value)
                   ' The print counts each bill once, so it closes on the grid's total balance: the TOTAL AMOUNT row is not a bill.
                   Session.Forms.PurLedger.ToolStripButton2.PerformClick()
                   Assert.EndsWith(" " & CStr(Grid.Item("BalAmtCol", Grid.RowCount - 1).Value), Session.Forms.PurLedger.TextBox1.Text.Split(vbLf(0)).First(Function(Line) Line.Contains("Closing Balance...")).TrimEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerStatementShowsTheCustomersBills()
        Ui.Run(Sub()
                   Dim LedgerID As Integer
                   MasterTests.Open(Function(M) M.CreateStatementToolStripMenuItem, Sub() LedgerID = CreditBill("Statement Customer"))
                   Dim Frm = Session.Forms.CustStatement
                   ' RadioGroup1 index 0 with SimpleButton1 fills the customer list. Selecting the
                   ' item whose value is the bill's ledger ID then shows that ledger's bills.
                   Frm.RadioGroup1.SelectedIndex = 0
                   Frm.SimpleButton1.PerformClick()
                   For i = 0 To Frm.CheckedListBoxControl1.Items.Count - 1
                       If CInt(Frm.CheckedListBoxControl1.Items(i).Value) = LedgerID Then Frm.CheckedListBoxControl1.SelectedIndex = i
                   Next
                   Assert.Equal("900.00", Frm.DataGridView1.Item("BillAmtCol1", 0).Value)
               End Sub)
    End Sub

    ''' <summary>Presses a report button and closes each report viewer it opens, as a user does; gives what each shows: report file, selection formula and parameters.</summary>
    Private Shared Function Reports(ByVal Button As Button) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Close = Sub()
                        ' Only visible viewers are taken, and ToList copies them before closing,
                        ' so closing does not disturb the enumeration.
                        For Each Viewer In Application.OpenForms.OfType(Of RptForm)().Where(Function(F) F.Visible).ToList()
                            ' The viewer's first child control carries the text the test inspects:
                            ' report file, selection formula and parameters.
                            Seen.Add(Viewer.CrystalReportViewer1.Controls(0).Text)
                            Viewer.Close()
                        Next
                    End Sub
        ' The timer ticks while PerformClick is still running, closing each viewer as it appears,
        ' so a blocking viewer lets the click return.
        Dim Closer As New Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub() Close()
        Closer.Start()
        Button.PerformClick()
        Closer.Stop()
        ' One more pass after the timer stops catches any viewer still open when the click
        ' returned.
        Close()
        Return Seen
    End Function

    <Fact>
    Public Sub VATReportShowsThePurchaseVatReportForThePeriod()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.VATReportToolStripMenuItem)
                   Dim Frm = Session.Forms.RptInvVAT
                   Frm.RadioGroup1.SelectedIndex = 0
                   ' The purchase VAT report's selection formula must filter purchase bill dates
                   ' from the start of the period.
                   Assert.Contains(Reports(Frm.SimpleButton1), Function(F) F.Contains("{PurBillMain.PurBillDate} >=#04/01/2026#"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DatewiseProfitReportShowsTheCustomersProfit()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DatewiseProfitReportToolStripMenuItem, Sub() CreditBill("Profit Customer"))
                   Dim Frm = Session.Forms.RptProfit
                   ' With these radio choices and the customer's name typed in, the report must be
                   ' the bill-wise profit file, filtered on that customer name.
                   Frm.RadioGroup3.SelectedIndex = 1
                   Frm.RadioGroup1.SelectedIndex = 0
                   Frm.RadioGroup2.SelectedIndex = 1
                   Frm.ComboBoxEdit2.Text = "Profit Customer"
                   Assert.Contains(Reports(Frm.SimpleButton2), Function(F) F.Contains("{salesbillmain.customername}='Profit Customer'") And F.Contains("ReportProfitBillwise.rpt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BalanceSheetShowsALedgerOfANilGroupAfterTheCashGroupFromItsOwnLines()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.BalanceSheetToolStripMenuItem,
                                    Sub()
                                        ' An asset group after Cash on Hand whose ledgers net to nil: 300 and 200 Dr
                                        ' against a Cr opening of 500, the two debits posted in one journal.
                                        Session.Scalar("INSERT INTO grpmast (primarygrp, subprimary, subgroup, compid, reserved, active, slno, sortno) VALUES ('Balance Sheet', 'Assets', 'Sheet Deposits', @p0, 'False', 'True', 29, 12)", GeneralSetting.MyCompanyID)
                                        ' The Sheet Cash ledger puts an opening of 1000 under Cash
                                        ' on Hand, so the Cash on Hand group shows on the sheet
                                        ' beside the new group.
                                        VoucherTests.Ledger("Sheet Cash", "Cash on Hand", 1000)
                                        ' The held ledger opens at 500, switched to Cr on the next
                                        ' line. With the two debits of 300 and 200, the group nets
                                        ' to 300 + 200 - 500 = 0.
                                        Dim Held = VoucherTests.Ledger("Sheet Deposit Held", "Sheet Deposits", 500)
                                        Session.Scalar("UPDATE ledgermastyear SET drcr = 'Cr' WHERE ledgerid = @p0", Held)
                                        Dim Income = VoucherTests.Ledger("Sheet Deposit Income", "Indirect Incomes")
                                        ' Both journals share voucher number 607, and each debits
                                        ' a different deposit ledger against the same income
                                        ' ledger.
                                        VoucherTests.Post("Journal", 607, New Date(2026, 4, 20), VoucherTests.Ledger("Sheet Deposit One", "Sheet Deposits"), Income, 300)
                                        VoucherTests.Post("Journal", 607, New Date(2026, 4, 20), VoucherTests.Ledger("Sheet Deposit Two", "Sheet Deposits"), Income, 200)
                                    End Sub)
                   Dim Frm = Session.Forms.BalSheet
                   Frm.DateEdit1.DateTime = CompSetModule.CSToDate
                   Frm.DetailedToolStripMenuItem.PerformClick()
                   ' The ledger's own debit of 300, not the journal's whole credit side of 500.
                   Dim Row = Frm.DGVAssets.Rows.Cast(Of DataGridViewRow).First(Function(R) Trim(CStr(R.Cells("AssetsCol").Value)) = "Sheet Deposit One")
                   ' The ledger row must show only its own debit of 300, marked Dr.
                   Assert.Equal("300.00", Row.Cells("aledtotcol").Value)
                   Assert.Equal("Dr", Row.Cells("apluscol").Value)
               End Sub)
    End Sub
    ''' <summary>The Cash Book narrowed to the day before and the day of two cash receipts.</summary>
    Private Shared Function CashBookOf(ByVal Party As String, ByVal No As Integer, ByVal OnDate As Date) As CashBook
        ' Two cash receipts of 300 and 200 under consecutive numbers, No and No + 1, fall on the
        ' same day.
        MasterTests.Open(Function(M) M.ToolStripMenuItem60, Sub()
                                                                Dim PartyID = VoucherTests.Ledger(Party, "Sundry Debtors")
                                                                VoucherTests.Post("Cash Receipt", No, OnDate, VoucherTests.CashLedger(), PartyID, 300)
                                                                VoucherTests.Post("Cash Receipt", No + 1, OnDate, VoucherTests.CashLedger(), PartyID, 200)
                                                            End Sub)
        Dim Frm = Session.Forms.CashBook
        Frm.DateEdit1.DateTime = OnDate.AddDays(-1)
        Frm.DateEdit2.DateTime = OnDate
        ' The Enter on the To editor applies the narrowed range, from the day before through the
        ' receipts' day.
        Session.Press(Frm.DateEdit2, Keys.Enter)
        Return Frm
    End Function

    <Fact>
    Public Sub CashBookPrintsTheEntriesOfOneDayUnderOneDayTotal()
        Ui.Run(Sub()
                   ' The voucher numbers 611 and 612 are taken by this test's two receipts.
                   Dim Frm = CashBookOf("Cash Book Print Party", 611, New Date(2027, 2, 17))
                   Frm.ToolStripButton2.PerformClick()
                   ' Both receipts fall on the day after the From date: one closing balance, the book's own.
                   Assert.Equal(1, Frm.TextBox1.Text.Split(vbLf(0)).Count(Function(Line) Line.Contains("Closing Balance...")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BalanceSheetPrintedWithTheAssetsFirstPutsADebitUnderTheAssetsDrCaption()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.BalanceSheetToolStripMenuItem, Sub() Sale("Swapped", 608))
                   Dim Frm = Session.Forms.BalSheet
                   Frm.DateEdit1.DateTime = CompSetModule.CSToDate
                   Frm.DetailedToolStripMenuItem.PerformClick()
                   ' ToolStripMenuItem4 switches the layout to put the assets first, and
                   ' ToolStripButton1 then prints into TextBox1.
                   Frm.ToolStripMenuItem4.PerformClick()
                   Frm.ToolStripButton1.PerformClick()
                   Dim Lines = Frm.TextBox1.Text.Split(vbLf(0))
                   ' The third |-separated field of the header line must read ASSETS Dr, and the
                   ' debtor's 500.00 must sit in that same field.
                   Assert.Equal("ASSETS         Dr", Trim(Lines.First(Function(L) L.Contains("LEDGER NAME")).Split("|"c)(2)))
                   Assert.Equal("500.00", Trim(Lines.First(Function(L) L.Contains("Swapped Debtor")).Split("|"c)(2)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CashBookReloadsOnReturnFromAVoucherAtTheRowItWasOpenedFrom()
        Ui.Run(Sub()
                   Dim Frm = CashBookOf("Cash Book Return Party", 613, New Date(2027, 2, 18))
                   Dim Grid = Frm.TransDataDataGridView
                   ' Row 2's date cell is made current, and Enter opens that row's voucher, which
                   ' is then disposed as if the user closed it.
                   Grid.CurrentCell = Grid.Item("DateCol", 2)
                   Session.Press(Grid, Keys.Enter)
                   Application.OpenForms.OfType(Of AcCashReceipt)().Last().Dispose()
                   ' Back on the book, as the user's return activates it.
                   GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm, {EventArgs.Empty})
                   ' The reload replaces the grid control, so the old reference is disposed, while
                   ' the new grid puts the current cell back on row 2.
                   Assert.True(Grid.IsDisposed)
                   Assert.Equal(2, Frm.TransDataDataGridView.CurrentCell.RowIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerStatementPrintsTheLinewisePendingBillsToItsLastTotal()
        Ui.Run(Sub()
                   Dim LedgerID As Integer
                   MasterTests.Open(Function(M) M.CreateStatementToolStripMenuItem, Sub() LedgerID = CreditBill("Linewise Buyer"))
                   Dim Frm = Session.Forms.CustStatement
                   ' RadioGroup1 index 1 makes the customers checked, not selected, and only the
                   ' bill's ledger is checked. RadioGroup4 index 1 chooses the line-wise layout,
                   ' and ToolStripButton4 prints it into TextBox2.
                   Frm.RadioGroup1.SelectedIndex = 1
                   For i = 0 To Frm.CheckedListBoxControl1.Items.Count - 1
                       If CInt(Frm.CheckedListBoxControl1.Items(i).Value) = LedgerID Then Frm.CheckedListBoxControl1.Items(i).CheckState = CheckState.Checked
                   Next
                   Frm.RadioGroup4.SelectedIndex = 1
                   Frm.SimpleButton1.PerformClick()
                   Frm.ToolStripButton4.PerformClick()
                   Assert.Contains("Linewise Buyer", Frm.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DayBookRefillsOnReturnFromTheVoucherOfItsFirstRow()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DayBookToolStripMenuItem, Sub() VoucherTests.Post("Journal", 615, New Date(2027, 2, 19), VoucherTests.Ledger("DayBook First Debtor", "Sundry Debtors"), VoucherTests.Ledger("DayBook First Sales", "Sales Account"), 500))
                   Dim Frm = Session.Forms.DayBookView
                   Frm.DateEdit1.DateTime = New Date(2027, 2, 19)
                   Frm.DateEdit2.DateTime = New Date(2027, 2, 19)
                   Frm.SimpleButton5.PerformClick()
                   Dim Grid = Frm.TransDataQueryDataGridView
                   Grid.CurrentCell = Grid.Item("DateCol", 0)
                   Session.Press(Grid, Keys.Enter)
                   ' The voucher opened from row 0 is disposed, and the narration is then changed
                   ' straight in transdata.
                   Application.OpenForms.OfType(Of AcJournal)().Last().Dispose()
                   Session.Scalar("UPDATE transdata SET narration = 'Edited in the voucher' WHERE entryrefno = 615 AND vouchertype = 'Journal'")
                   GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm, {EventArgs.Empty})
                   ' Only a refill from the database on activation can show the new narration in
                   ' row 0.
                   Assert.Equal("Edited in the voucher", Grid.Item("NarrationCol", 0).Value)
               End Sub)
    End Sub
End Class
