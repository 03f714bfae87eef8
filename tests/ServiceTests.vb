' Drives the service-side forms through their controls and checks what they write, read back with
' SQL through Session.Scalar. The forms covered are material rental, customer and supplier
' warranty claims, maintenance contracts, service calls with allotment and reports, calendars and
' sales rep tours. Most tests open a form through MasterTests.Open with a setup action that seeds
' parties, items, ledgers or raw rows. A few sign in and click the menu themselves, so they can
' insert rows first. Each test then types values, presses keys and clicks buttons, and checks the
' form's controls, the stored rows and the ledger postings in transdata. The shared helpers build
' claim data, recall and delete a listed entry, submit a supplier claim, and drive a dialog while
' a click is still blocked on it.
Imports easyaccount

''' <summary>Rental, service contracts, warranty, calls, calendar and sales tours.</summary>
Public Class ServiceTests

    ''' <summary>Runs the steps once the dialog that the next click opens is showing.</summary>
    Private Shared Sub WhenDialogShows(ByVal Steps As Action)
        ' A Windows Forms timer ticks through the UI thread's message loop, and a modal dialog
        ' runs such a loop while it is open. So the tick can still fire and drive the dialog while
        ' the click that opened it has not returned. That is why callers must call this before the
        ' click, not after it.
        Dim Once As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Once.Tick, Sub()
                                  ' The timer is stopped before the steps run, so they run once,
                                  ' even if they keep the message loop busy long enough for
                                  ' another 100 ms tick to come due.
                                  Once.Stop()
                                  Steps()
                              End Sub
        Once.Start()
    End Sub

    <Fact>
    Public Sub MaterialRentalBillsTheCustomerIntoTheRentalLedgerIsRecalledEditedAndDeletedAndRefusesAnEmptyPrice()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.MaterialRentalToolStripMenuItem,
                                    Sub()
                                        ' The setup gives the customer, the item and the Rent
                                        ' Income ledger that the bill's two sides are posted to.
                                        SalesTests.Accounts() : Picks.AddParty("Rent Buyer", "Customer") : SalesTests.Item("T01", "Tent", 100) : Picks.GroupLedger("Rent Income", "Rental Income")
                                    End Sub)
                   Dim F = Session.Forms.Rental
                   ' TextEdit22 is entered empty before 50, so the empty-price refusal asserted
                   ' next is reached before a valid price is given. The bill is a quantity of 2 at
                   ' a price of 50.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Rent Buyer", "TextEdit19=Tent", "TextEdit20=2", "TextEdit22=", "TextEdit22=50", "TextEdit19=")
                   Assert.Contains("Please Type Tent PRICE..!!", Ui.Shown)
                   ' Answer is No only for the save click and is put back to Yes right after, so
                   ' every later step runs with Yes. The same bracket surrounds the other saves in
                   ' this class.
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   ' 2 × 50 = 100 is the stored bill amount, and the same 100 must also appear on
                   ' both ledger sides checked below.
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT billamount FROM rentalmain WHERE customername='Rent Buyer'")))
                   ' The new bill that follows the save shows the month's rental total.
                   Assert.Equal("100.00", F.LabelControl25.Text)
                   ' The rental voucher posts the bill as a debit to the customer and as an equal
                   ' credit to the income ledger, so the two sums match.
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE vouchertype='Rental' and ledgername='Rent Buyer'")))
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE vouchertype='Rental' and ledgername='Rent Income'")))
                   ' Edit runs before Delete, so the deletion acts on a bill that has already been
                   ' re-saved once. Each round first recalls the bill from the find list.
                   For Each Change In {"Edit", "Delete"}
                       F.ToolStripButton4.PerformClick()
                       ' The row is found by the party name in BillNameCol rather than by
                       ' position. The current cell goes to its first column before Enter recalls
                       ' the bill into the form.
                       F.DataGridView3.CurrentCell = F.DataGridView3.Item(0, RowOf(F.DataGridView3, "BillNameCol", "Rent Buyer"))
                       Session.Press(F.DataGridView3, Keys.Enter)
                       If Change = "Edit" Then
                           ' Only the quantity changes. At 3 × 50 = 150, the credit must replace
                           ' the old 100 rather than add to it, since the Rental credit sum is
                           ' asserted to be exactly 150.
                           Entry.Fill(F, F.GroupControl5, "TextEdit20=3")
                           Ui.Answer = "No"
                           F.SimpleButton1.PerformClick()
                           Ui.Answer = "Yes"
                           Assert.Equal(150D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE vouchertype='Rental' and ledgername='Rent Income'")))
                       Else
                           F.ToolStripButton2.PerformClick()
                       End If
                   Next
                   ' After the loop, both the bill header and every Rental posting must be gone,
                   ' so deleting a bill also removes its voucher rows.
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM rentalmain WHERE customername='Rent Buyer'")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype='Rental'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub RentalBillNumberTypedWithTextAfterItLoadsTheBillWhichIsEditedAndDeleted()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.MaterialRentalToolStripMenuItem,
                                    Sub()
                                        SalesTests.Accounts() : Picks.AddParty("Typed Renter", "Customer") : SalesTests.Item("T02", "Canopy", 100) : Picks.GroupLedger("Rent Income", "Rental Income")
                                    End Sub)
                   Dim F = Session.Forms.Rental
                   ' One unit at 100 is saved here. The recall below is checked by the item name
                   ' shown in the first grid row.
                   Entry.Fill(F, F.GroupControl5, "TextEdit2=Typed Renter", "TextEdit19=Canopy", "TextEdit20=1", "TextEdit22=100", "TextEdit19=")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   ' The reference number the form assigned is read back from rentalmain, since
                   ' the test cannot know it in advance.
                   Dim RefNo = Session.Scalar("SELECT rentalbillrefno FROM rentalmain WHERE customername='Typed Renter'")
                   ' The reference with a letter appended must still load the same bill. The first
                   ' grid row showing the item proves the recall worked.
                   F.TextEdit26.Text = RefNo & "a"
                   Session.Press(F.TextEdit26, Keys.Enter)
                   Assert.Equal("Canopy", F.DataGridView1.Item("itemnamecol", 0).Value)
                   ' The recalled bill is re-saved with quantity 2 at the unchanged price of 100,
                   ' giving the 200 asserted below.
                   Entry.Fill(F, F.GroupControl5, "TextEdit20=2")
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Assert.Equal(200D, CDec(Session.Scalar("SELECT billamount FROM rentalmain WHERE customername='Typed Renter'")))
                   ' Recalling by the same lettered number again puts the bill back on the form,
                   ' so the delete button acts on it.
                   F.TextEdit26.Text = RefNo & "a"
                   Session.Press(F.TextEdit26, Keys.Enter)
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Deleted Successfully..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM rentalmain WHERE customername='Typed Renter'")))
               End Sub)
    End Sub

    ''' <summary>The party, the item it bought or sold, and the service ledger that warranty charges go to.</summary>
    Private Shared Sub ClaimData(ByVal Party As String, ByVal Type As String, ByVal Code As String, ByVal ItemName As String)
        ' The 2000 here is what the claim tests' bills work from. SubmittedClaim types a bill
        ' amount of 2000 for one unit at 2000, and the supplier test types 4000 for two units.
        SalesTests.Accounts() : Picks.AddParty(Party, Type) : SalesTests.Item(Code, ItemName, 2000)
        Picks.GroupLedger("Service Charges", "Service Income")
    End Sub

    ''' <summary>An entry recalled from its form's list (Find, then Enter on the party's row) and deleted.</summary>
    Private Shared Sub RecallAndDelete(ByVal Find As ToolStripButton, ByVal List As DataGridView, ByVal Delete As ToolStripButton, ByVal Party As String)
        ' Order matters. Find fills the list, the current cell must sit on the party's row before
        ' Enter recalls that entry, and only then does Delete act on the recalled entry.
        Find.PerformClick()
        List.CurrentCell = List.Item(0, RowOf(List, "BillNameCol", Party))
        Session.Press(List, Keys.Enter)
        Delete.PerformClick()
    End Sub

    <Fact>
    Public Sub CustomersClaimIsRecordedAgainstItsSaleBillDeliveredBackWithTheServiceChargeAndBothAreDeleted()
        Ui.Run(Sub()
                   ' The sale bill saved first is the one the claim is later recorded against. Its
                   ' reference number is read back from salesbillmain before the claim is typed.
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub() ClaimData("Claim Buyer", "Customer", "W01", "Mixer"))
                   Dim S = Entry.Opened(Of SaleBill)()
                   Entry.Fill(S, S.GroupControl5, "TextEdit2=Claim Buyer", "TextEdit19=Mixer", "TextEdit20=1", "TextEdit19=")
                   Ui.Answer = "No"
                   S.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   ' The sale bill form is closed before the warranty form is opened from the main
                   ' menu.
                   S.Close()
                   Session.Forms.Main.WarrentyInfoRecordToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.WarrentyInfo
                   Dim Bill = Session.Scalar("SELECT salesbillrefno FROM salesbillmain WHERE customername='Claim Buyer'")
                   ' Nobody is typed first to hit the unknown-customer refusal, then the real
                   ' customer. The sale bill reference is typed and cleared before one unit of the
                   ' item is claimed.
                   Entry.Fill(F, F.SimpleButton1, "TextEdit2=Nobody", "TextEdit2=Claim Buyer", "TextEdit11=" & Bill, "TextEdit11=", "TextEdit19=Mixer", "TextEdit20=1", "TextEdit19=")
                   Assert.Contains("Please Select CUSTOMER NAME..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   ' The join through claimid checks that the line is stored under this customer's
                   ' claim header, not just that some line for the item exists.
                   Assert.Equal(1D, CDec(Session.Scalar("SELECT claimsub.qty FROM claimsub INNER JOIN claimmain ON claimmain.claimid=claimsub.claimid WHERE claimmain.customername='Claim Buyer' and claimsub.itemname='Mixer'")))
                   Session.Forms.Main.CustomerSubmissionToolStripMenuItem.PerformClick()
                   Dim D = Session.Forms.WarrentyDelivery
                   ' The service charge is typed as 0 first, to be refused, then as 300. The
                   ' repair type is entered twice, like the form's other two-step entries.
                   Entry.Fill(D, D.SimpleButton1, "TextEdit2=Claim Buyer", "TextEdit9=TN01AB1234", "TextEdit7=RC-77", "TextEdit19=Mixer", "TextEdit19=", "ComboBoxEdit9=Repair", "ComboBoxEdit9=Repair", "TextEdit12=0", "TextEdit12=300", "TextEdit11=CSB-3")
                   Assert.Contains("Please Type SERVICE CHARGE..!!", Ui.Shown)
                   D.SimpleButton1.PerformClick()
                   ' Delivery marks the claim line isdelivery. It also posts the 300 charge as a
                   ' Service debit on the customer's ledger and stores it on the delivery row
                   ' together with the receipt's vehicle number.
                   Assert.True(CBool(Session.Scalar("SELECT isdelivery FROM claimsub WHERE itemname='Mixer'")))
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE vouchertype='Service' and ledgername='Claim Buyer'")))
                   Assert.Equal(300D, CDec(Session.Scalar("SELECT servicecharge FROM claimdelivery WHERE customername='Claim Buyer'")))
                   Assert.Equal("TN01AB1234", Session.Scalar("SELECT vehicleno FROM claimdelivery WHERE receiptno='RC-77'"))
                   ' The delivery is deleted before the claim it delivered. The claim line must
                   ' then read as undelivered again, and the customer's Service postings must be
                   ' gone.
                   RecallAndDelete(D.ToolStripButton4, D.DataGridView3, D.ToolStripButton2, "Claim Buyer")
                   Assert.False(CBool(Session.Scalar("SELECT isdelivery FROM claimsub WHERE itemname='Mixer'")))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype='Service' and ledgername='Claim Buyer'")))
                   ' The warranty form opened earlier is still open, so its own find list recalls
                   ' the claim and deletes it, leaving no claim header for the customer.
                   RecallAndDelete(F.ToolStripButton4, F.DataGridView3, F.ToolStripButton2, "Claim Buyer")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM claimmain WHERE customername='Claim Buyer'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClaimTakesTheAddressOfThePartyPickedInTheListWhenTwoShareItsName()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.WarrentyInfoRecordToolStripMenuItem, Sub()
                                                                                          SalesTests.Accounts()
                                                                                          For Each Name In {"Twin Claimer One", "Twin Claimer Two"}
                                                                                              ' Both new parties are renamed to one shared name,
                                                                                              ' and each keeps its former name as its street, so
                                                                                              ' the street alone tells the two rows apart.
                                                                                              Session.Scalar("UPDATE partymast SET name='Twin Claimer', street=@p1 WHERE partyid=@p0", Picks.AddParty(Name, "Customer"), Name)
                                                                                          Next
                                                                                      End Sub)
                   Dim F = Session.Forms.WarrentyInfo
                   Dim G = F.PartyMastQueryDataGridView
                   F.TextEdit2.Focus()
                   F.TextEdit2.Text = "Twin"
                   ' The second listed row is highlighted, not the first, so the test fails if the
                   ' form simply takes the first name match.
                   G.CurrentCell = G.Item("namecol", 1)
                   ' The street is read from the grid before Enter, so the assertion holds
                   ' whichever twin the list happens to put second.
                   Dim Picked = G.Item("streetcol", 1).Value
                   Session.Press(G, Keys.Enter)
                   Assert.Equal(Picked, F.TextEdit3.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemSubmittedToItsSupplierIsReceivedBackAsReplacementWithTheServiceChargeAndBothAreDeleted()
        Ui.Run(Sub()
                   ' Two units are bought at 2000 each, matching the bill amount of 4000 typed in
                   ' TextEdit14.
                   MasterTests.Open(Function(M) M.PurchaseBillToolStripMenuItem, Sub() ClaimData("Claim Seller", "Supplier", "W02", "Grinder"))
                   Dim P = Entry.Opened(Of PurchaseBill)()
                   Entry.Fill(P, P.GroupControl5, "TextEdit2=Claim Seller", "TextEdit26=SB-21", "TextEdit14=4000", "TextEdit19=Grinder", "TextEdit20=2", "TextEdit22=2000", "TextEdit19=")
                   P.SimpleButton1.PerformClick()
                   P.Close()
                   Session.Forms.Main.SupplierSubmissionToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.WarrentySubmit
                   ' As on the customer side, an unknown supplier is refused first. The purchase
                   ' bill number is then typed and cleared, and one of the two bought units is
                   ' submitted.
                   Entry.Fill(F, F.SimpleButton1, "TextEdit2=Nobody", "TextEdit2=Claim Seller", "TextEdit11=SB-21", "TextEdit11=", "TextEdit19=Grinder", "TextEdit20=1", "TextEdit19=")
                   Assert.Contains("Please Select SUPPLIER NAME..!!", Ui.Shown)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(1D, CDec(Session.Scalar("SELECT qty FROM claimsubmitsub WHERE itemname='Grinder'")))
                   Session.Forms.Main.ReplacementReceiveToolStripMenuItem.PerformClick()
                   Dim R = Session.Forms.WarrentyReceive
                   ' The charge of 0 is refused before 250 is typed. The receipt number and
                   ' vehicle number are stored on the receive row checked below.
                   Entry.Fill(R, R.SimpleButton1, "TextEdit2=Claim Seller", "TextEdit9=KA05XY9876", "TextEdit7=RC-88", "TextEdit19=Grinder", "TextEdit19=", "ComboBoxEdit9=Repair", "ComboBoxEdit9=Repair", "TextEdit12=0", "TextEdit12=250", "TextEdit11=SSB-7")
                   Assert.Contains("Please Type SERVICE CHARGE..!!", Ui.Shown)
                   R.SimpleButton1.PerformClick()
                   ' Receiving marks the submitted line isreturn. It posts the 250 as a Service
                   ' credit to the supplier, the opposite side from the customer delivery's debit.
                   Assert.True(CBool(Session.Scalar("SELECT isreturn FROM claimsubmitsub WHERE itemname='Grinder'")))
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT SUM(credit) FROM transdata WHERE vouchertype='Service' and ledgername='Claim Seller'")))
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT servicecharge FROM claimreceive WHERE suppliername='Claim Seller'")))
                   Assert.Equal("KA05XY9876", Session.Scalar("SELECT vehicleno FROM claimreceive WHERE receiptno='RC-88'"))
                   ' The receive entry is deleted before the submission, and the submitted line
                   ' must then read as not returned again.
                   RecallAndDelete(R.ToolStripButton4, R.DataGridView3, R.ToolStripButton2, "Claim Seller")
                   Assert.False(CBool(Session.Scalar("SELECT isreturn FROM claimsubmitsub WHERE itemname='Grinder'")))
                   ' Deleting the submission removes its line, so no claimsubmitsub row for the
                   ' item is left.
                   RecallAndDelete(F.ToolStripButton4, F.DataGridView3, F.ToolStripButton2, "Claim Seller")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM claimsubmitsub WHERE itemname='Grinder'")))
               End Sub)
    End Sub

    ''' <summary>An item submitted to its supplier against the supplier's purchase bill, through Supplier Submission.</summary>
    Private Shared Function SubmittedClaim(ByVal Party As String, ByVal Code As String, ByVal ItemName As String) As WarrentySubmit
        ' This is the same chain as the supplier test but for one unit: the bill reference is SB-
        ' plus the code, and the amount is 2000 for one unit at 2000.
        MasterTests.Open(Function(M) M.PurchaseBillToolStripMenuItem, Sub() ClaimData(Party, "Supplier", Code, ItemName))
        Dim P = Entry.Opened(Of PurchaseBill)()
        Entry.Fill(P, P.GroupControl5, "TextEdit2=" & Party, "TextEdit26=SB-" & Code, "TextEdit14=2000", "TextEdit19=" & ItemName, "TextEdit20=1", "TextEdit22=2000", "TextEdit19=")
        P.SimpleButton1.PerformClick()
        P.Close()
        Session.Forms.Main.SupplierSubmissionToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.WarrentySubmit
        ' No unknown supplier is typed here, so callers see no refusal from this step.
        Entry.Fill(F, F.SimpleButton1, "TextEdit2=" & Party, "TextEdit11=SB-" & Code, "TextEdit11=", "TextEdit19=" & ItemName, "TextEdit20=1", "TextEdit19=")
        F.SimpleButton1.PerformClick()
        ' The Supplier Submission form is returned still open with its claim saved, so callers can
        ' use its list, print and reference controls.
        Return F
    End Function

    <Fact>
    Public Sub SupplierClaimListPrintsTheItemNamesOfItsClaims()
        Ui.Run(Sub()
                   Dim F = SubmittedClaim("Print Claim Seller", "W03", "Juicer")
                   ' The find list is filled before the print button is clicked. The printed text
                   ' in TextBox1 must name the claimed item.
                   F.ToolStripButton4.PerformClick()
                   F.ToolStripButton7.PerformClick()
                   Assert.Contains("Juicer", F.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierClaimReferencesOfASupplierWithoutClaimsListNoneOfTheSupplierBefore()
        Ui.Run(Sub()
                   Dim F = SubmittedClaim("Ref Claim Seller", "W04", "Kettle")
                   ' Control.OnClick is protected, so reflection is used to raise the combo's
                   ' Click handlers directly. The reference list is checked straight after each
                   ' raised click.
                   Dim ClickRefs = Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit3, {EventArgs.Empty})
                   F.ComboBoxEdit2.Text = "Ref Claim Seller"
                   ClickRefs()
                   ' One claim was submitted for this supplier, so exactly one reference is
                   ' listed.
                   Assert.Equal(1, F.ComboBoxEdit3.Properties.Items.Count)
                   F.ComboBoxEdit2.Text = "Claimless Seller"
                   ClickRefs()
                   ' A supplier with no claims must get an empty list, not the previous supplier's
                   ' entry left in place.
                   Assert.Equal(0, F.ComboBoxEdit3.Properties.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceContractBillsTheCustomerAndTheContractListShowsItsServiceMonths()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AnnualMaintenanceContractToolStripMenuItem, Sub() ClaimData("AMC Buyer", "Customer", "A01", "Copier"))
                   Dim F = Session.Forms.ServiceContract
                   ' The second contract is typed into the form that the first one's save renewed.
                   For Each Price In {"1200", "800"}
                       ' Each round leaves the service price empty first, to be refused, and then
                       ' types it. The prices 1200 and 800 make two contracts for the same
                       ' customer and period.
                       Entry.Fill(F, F.GroupControl5, "TextEdit2=AMC Buyer", "DateEdit7=01/12/2026", "DateEdit8=01/12/2027", "TextEdit19=Copier", "TextEdit20=1", "TextEdit22=", "TextEdit22=" & Price, "TextEdit19=")
                       Ui.Answer = "No"
                       F.SimpleButton1.PerformClick()
                       Ui.Answer = "Yes"
                   Next
                   Assert.Contains("Please Type Copier SERVICE PRICE..!!", Ui.Shown)
                   ' 1200 + 800 = 2000 must hold both as the total stored bill amount and as the
                   ' customer's Service debits, so each contract posts its own voucher.
                   Assert.Equal(2000D, CDec(Session.Scalar("SELECT SUM(billamount) FROM sercontractmain WHERE customername='AMC Buyer'")))
                   Assert.Equal(2000D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE vouchertype='Service' and ledgername='AMC Buyer'")))
                   Session.Forms.Main.ToolStripMenuItem102.PerformClick()
                   Dim L = Session.Forms.SerContList
                   ' The range starts at the contract start and spans three months, so three month
                   ' columns are expected.
                   L.DateEdit1.DateTime = New Date(2026, 12, 1) : L.DateEdit2.DateTime = New Date(2027, 2, 28)
                   ' The second radio option is chosen before a customer name is typed. An unknown
                   ' name is refused, and a partial name is then accepted with Enter before the
                   ' list is built.
                   L.RadioGroup1.SelectedIndex = 1
                   L.TextEdit1.Text = "Nobody"
                   Session.Press(L.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Select CUSTOMER NAME..!!", Ui.Shown)
                   L.TextEdit1.Text = "AMC"
                   Session.Press(L.TextEdit1, Keys.Enter)
                   L.SimpleButton1.PerformClick()
                   Assert.Equal("AMC Buyer", L.DataGridView1.Item("ClientsCol", 0).Value)
                   ' The first four columns are fixed. Each month in the range adds one column,
                   ' headed by its short month and two-digit year.
                   Assert.Equal({"Dec-26", "Jan-27", "Feb-27"}, L.DataGridView1.Columns.Cast(Of DataGridViewColumn).Skip(4).Select(Function(c) c.HeaderText))
                   ' The customer's row must carry a value in its first month column, not just a
                   ' header over an empty cell.
                   Assert.Equal("GC", L.DataGridView1.Item(4, 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceContractTakesTheAddressOfTheSameNamedPartyHighlightedWhenEnterIsPressedInTheName()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AnnualMaintenanceContractToolStripMenuItem,
                                    Sub()
                                        ' Two parties share one name, one a Customer and one a
                                        ' Contractor. Only the contractor's street is set, so its
                                        ' row can be found by street.
                                        Picks.GroupLedger("Service Charges", "Service Income")
                                        Picks.AddParty("Twin Servicer", "Customer")
                                        Session.Scalar("UPDATE partymast SET street='Contractor St' WHERE partyid=@p0", Picks.AddParty("Twin Servicer", "Contractor"))
                                    End Sub)
                   Dim F = Session.Forms.ServiceContract
                   Dim G = F.PartyMastQueryDataGridView
                   F.TextEdit2.Text = "Twin Serv"
                   G.CurrentCell = G.Item("namecol", RowOf(G, "streetcol", "Contractor St"))
                   ' Enter is pressed in the name box, not the grid, yet the address must come
                   ' from the highlighted row rather than from the first name match.
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Assert.Equal("Contractor St", F.TextEdit3.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceContractOfTwoItemsIsListedOnceKeepsItsAttachmentAndIsDeletedOrEditedUnderAnotherVoucherWithItsLedgerEntries()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AnnualMaintenanceContractToolStripMenuItem,
                                    Sub()
                                        ClaimData("Contract Buyer", "Customer", "B01", "Shredder") : SalesTests.Item("B02", "Scanner", 1000)
                                        ' The Service voucher's structure rows are copied under a
                                        ' second voucher name, so a recalled bill has another
                                        ' voucher to be moved to. The Finally removes the copy
                                        ' even when an assertion fails.
                                        Session.Scalar("INSERT INTO vtypestru (vouchername, vouchertype, groupname, issubgroup, subprimary, debit, credit, slno, grptype) SELECT 'AMC', vouchertype, groupname, issubgroup, subprimary, debit, credit, slno, grptype FROM vtypestru WHERE vouchername='Service'")
                                    End Sub)
                   Try
                       Dim F = Session.Forms.ServiceContract
                       For Each Change In {"Delete", "Edit"}
                           ' An attachment path is listed before each save, so the Edit round can
                           ' check that it was stored on the contract.
                           F.ListBoxControl1.Items.Add("C:\Docs\Contract.pdf")
                           ' The two lines of 1200 and 800 make one bill of 2000 with two items.
                           Entry.Fill(F, F.GroupControl5, "TextEdit2=Contract Buyer", "DateEdit7=01/12/2026", "DateEdit8=01/01/2027", "TextEdit19=Shredder", "TextEdit20=1", "TextEdit22=1200", "TextEdit19=Scanner", "TextEdit20=1", "TextEdit22=800", "TextEdit19=")
                           Ui.Answer = "No"
                           F.SimpleButton1.PerformClick()
                           Ui.Answer = "Yes"
                           F.ToolStripButton4.PerformClick()
                           ' The list's total counts each bill once, whatever its number of items.
                           Dim Listed = CDec(Session.Scalar("SELECT SUM(billamount) FROM sercontractmain WHERE date BETWEEN @p0 AND @p1", F.DateEdit4.DateTime.Date, F.DateEdit5.DateTime.Date))
                           ' The list's last row holds its total. That total is compared with the
                           ' stored bill amounts summed over the list's own from and to dates.
                           Assert.Equal(Listed, CDec(F.DataGridView3.Item("billamountcol", F.DataGridView3.RowCount - 1).Value))
                           F.DataGridView3.CurrentCell = F.DataGridView3.Item(0, RowOf(F.DataGridView3, "BillNameCol", "Contract Buyer"))
                           Session.Press(F.DataGridView3, Keys.Enter)
                           ' The voucher box stays open beside the recalled bill, and the other voucher is picked in it.
                           Pick(F.ComboBoxEdit11, CStr(F.ComboBoxEdit11.Properties.Items(1)))
                           If Change = "Delete" Then
                               F.ToolStripButton2.PerformClick()
                               ' Deleting after the voucher change must still remove every ledger
                               ' row of the customer.
                               Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE ledgername='Contract Buyer'")))
                           Else
                               ' The Delete round removed its bill, so this row is the second
                               ' round's bill, and it must still carry the attachment path.
                               Assert.Equal("C:\Docs\Contract.pdf", Session.Scalar("SELECT attdoc1 FROM sercontractmain WHERE customername='Contract Buyer'"))
                               ' The fill names only the group and no fields, so the recalled
                               ' values are saved as they stand under the newly picked voucher.
                               Entry.Fill(F, F.GroupControl5)
                               Ui.Answer = "No"
                               F.SimpleButton1.PerformClick()
                               Ui.Answer = "Yes"
                               ' Re-saving under the other voucher must leave 1200 + 800 = 2000
                               ' debited to the customer. The old voucher's postings are therefore
                               ' replaced, not doubled.
                               Assert.Equal(2000D, CDec(Session.Scalar("SELECT SUM(debit) FROM transdata WHERE ledgername='Contract Buyer'")))
                           End If
                       Next
                   Finally
                       ' Only the copied rows carry this voucher name, so the original Service
                       ' structure stays for other tests.
                       Session.Scalar("DELETE FROM vtypestru WHERE vouchername='AMC'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CalendarScheduleAddsAnEventThroughCalEventAndListsIt()
        Ui.Run(Sub()
                   ' A shared, active calendar is inserted for the signed-in user and the current
                   ' year, so the schedule form has this calendar to pick.
                   MasterTests.Open(Function(M) M.ToolStripMenuItem118, Sub() Session.Scalar("INSERT INTO calendarmast (calendar, description, shared, active, username, userid, year) VALUES ('Service', '', 'True', 'True', 'admin', @p0, @p1)", GeneralSetting.MyUserID, CompSetModule.CurAcYear))
                   Dim F = Session.Forms.CalendarSchedule
                   Pick(F.ComboBoxEdit1, "Service")
                   F.DateEdit1.DateTime = New Date(2026, 6, 1)
                   ' The dialog steps are queued before the button that opens the event dialog is
                   ' clicked. The first save in the dialog has no event text and is refused, and
                   ' the second saves once a date and subject are set.
                   WhenDialogShows(Sub()
                                       Dim E = Session.Forms.CalEvent
                                       E.SimpleButton1.PerformClick()
                                       E.DateEdit1.DateTime = New Date(2026, 6, 12)
                                       E.TextEdit1.Text = "Visit Acme"
                                       E.SimpleButton1.PerformClick()
                                   End Sub)
                   F.SimpleButton2.PerformClick()
                   Assert.Contains("Please Type EVENT..!!", Ui.Shown)
                   ' The new event must appear at once in the schedule grid and as a single row in
                   ' eventtable.
                   Assert.Equal("Visit Acme", F.DataGridView1.Item("SubjectCol", 0).Value)
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM eventtable WHERE subject='Visit Acme'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TourPlaceFromTheSalesRepToursButtonIsSavedOnceDeletedAndAnEmptyPlaceRefused()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesRepTourInfoToolStripMenuItem)
                   ' The place master is opened through the tour form's toolbar button rather than
                   ' the main menu.
                   Session.Forms.SalesRepTour.ToolStripButton4.PerformClick()
                   Dim F = Session.Forms.MastTourPlace
                   ' Each round presses Enter before and after typing the place. The second Save
                   ' must still leave one row, so saving a place already stored adds no duplicate.
                   ' Delete then brings the count to 0.
                   For Each Round In {"Save", "Save", "Delete"}
                       Session.Press(F.TextEdit1, Keys.Enter)
                       Assert.Contains("Please Type/Select TOUR PLACE..!!", Ui.Shown)
                       F.TextEdit1.Text = "Madurai"
                       Session.Press(F.TextEdit1, Keys.Enter)
                       If Round = "Save" Then F.SimpleButton1.PerformClick() Else F.ToolStripButton2.PerformClick()
                       Assert.Equal(If(Round = "Save", 1, 0), CInt(Session.Scalar("SELECT COUNT(*) FROM mastplace WHERE place='Madurai'")))
                   Next
               End Sub)
    End Sub


    <Fact>
    Public Sub ServiceCallIsRegisteredForTheCustomerAndAnEmptyComplaintRefused()
        Ui.Run(Sub()
                   Dim PartyID As Integer
                   ' The party's ID is captured from the setup action, so the stored call can be
                   ' looked up by customerid.
                   MasterTests.Open(Function(M) M.CallRegisterToolStripMenuItem, Sub() PartyID = Picks.AddParty("Acme Traders", "Customer"))
                   Dim F = Session.Forms.CallRegister
                   ' Enter is pressed field by field in the form's order. The complaint memo is
                   ' pressed while still empty, so its refusal is asserted before the text is
                   ' typed.
                   Session.Press(F.DateEdit1, Keys.Enter)
                   F.TextEdit2.Text = "Acme"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Session.Press(F.MemoEdit1, Keys.Enter)
                   Assert.Contains("Please Type CUSTOMER COMPLAINT DETAILS..!!", Ui.Shown)
                   F.MemoEdit1.Text = "Printer Not Starting"
                   Session.Press(F.MemoEdit1, Keys.Enter)
                   F.TextEdit1.Text = "Mani"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Pick(F.ComboBoxEdit1, "Warrenty Without Charge")
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   ' The last Enter on the check box ends the entry sequence before the save
                   ' click.
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Printer Not Starting", Session.Scalar("SELECT complaint FROM callmain WHERE customerid=@p0", PartyID))
                   ' The area is never typed, so the value stored on the call comes from the
                   ' picked customer's own record.
                   Assert.Equal("Anna Nagar", Session.Scalar("SELECT area FROM callmain WHERE customerid=@p0", PartyID))
               End Sub)
    End Sub

    <Fact>
    Public Sub CallAllotmentGivesTheOpenCallToAServiceEngineer()
        Ui.Run(Sub()
                   ' Both IDs are set inside the setup action and read after the form opens.
                   Dim EmpID, CallID As Integer
                   MasterTests.Open(Function(M) M.CallAllotmentToolStripMenuItem,
                                    Sub()
                                        ' OUTPUT INSERTED returns the new identity from the INSERT
                                        ' itself, so no second query is needed to find the
                                        ' engineer's ID.
                                        EmpID = CInt(Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, emptype, department, designation, grade, active, slno) OUTPUT INSERTED.EmpID VALUES (@p0, 'Sekar', 'S1', 'Service Engineer', 'Service', 'Engineer', 'A', 'True', 1)", GeneralSetting.MyCompanyID))
                                        ' The call starts with an empty engineer and an empid of
                                        ' 0, so any engineer stored later comes from the allotment
                                        ' save.
                                        CallID = CInt(Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, serviceengineer, empid, callnumberstr, ledgerid) OUTPUT INSERTED.CallID VALUES (90, 0, 'Walk In', '', '', '', '', '06/02/2026', 'No Display', 'Mani', 'Paid', 'False', @p0, @p1, 0, '', 0, '90', 0)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear))
                                    End Sub)
                   Dim F = Session.Forms.CallAllot
                   ' A letter rubbed out of the engineer picked in the combo leaves a text that is no entry of its list.
                   Picks.Pick(F.ComboBoxEdit1, "Sekar")
                   F.ComboBoxEdit1.Text = "Seka"
                   ' The first radio option is chosen before SimpleButton2 loads the calls into
                   ' the grid.
                   F.RadioGroup1.SelectedIndex = 0
                   F.SimpleButton2.PerformClick()
                   ' The call's row is found by its ID, since other calls may also be listed.
                   Dim Row = RowOf(F.DataGridView3, "CallIDCol", CallID)
                   F.DataGridView3.CurrentCell = F.DataGridView3.Item("ServiceEngCol", Row)
                   ' A partial name is typed with the engineer column current. Enter must resolve
                   ' it to the full engineer name, which is saved with that engineer's empid.
                   F.TextEdit1.Text = "Sek"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.ToolStripButton4.PerformClick()
                   Assert.Contains("Call Allotment SAVED Successfully..!!", Ui.Shown)
                   Assert.Equal("Sekar", Session.Scalar("SELECT serviceengineer FROM callmain WHERE callid=@p0", CallID))
                   Assert.Equal(EmpID, CInt(Session.Scalar("SELECT empid FROM callmain WHERE callid=@p0", CallID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CallAllotmentClearsTheEngineerWhenTheTypedNameMatchesNone()
        Ui.Run(Sub()
                   Dim CallID As Integer
                   MasterTests.Open(Function(M) M.CallAllotmentToolStripMenuItem,
                                    Sub()
                                        Dim EmpID = CInt(Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, emptype, department, designation, grade, active, slno) OUTPUT INSERTED.EmpID VALUES (@p0, 'Kumar', 'K1', 'Service Engineer', 'Service', 'Engineer', 'A', 'True', 1)", GeneralSetting.MyCompanyID))
                                        ' Two calls already assigned to the engineer are seeded.
                                        ' CallID holds the second call's ID once the loop ends.
                                        For Each Number In {91, 92}
                                            CallID = CInt(Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, serviceengineer, empid, callnumberstr, ledgerid) OUTPUT INSERTED.CallID VALUES (@p0, 0, 'Walk In', '', '', '', '', '06/02/2026', 'No Display', 'Mani', 'Paid', 'False', @p1, @p2, 0, 'Kumar', @p3, @p4, 0)", Number, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, EmpID, CStr(Number)))
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.CallAllot
                   ' The second radio option and the working year's from and to dates are set
                   ' before loading, so the assigned calls are listed.
                   F.RadioGroup1.SelectedIndex = 1
                   F.DateEdit1.DateTime = CompSetModule.CSFromDate
                   F.DateEdit2.DateTime = CompSetModule.CSToDate
                   F.SimpleButton2.PerformClick()
                   F.DataGridView3.CurrentCell = F.DataGridView3.Item("ServiceEngCol", RowOf(F.DataGridView3, "CallIDCol", CallID))
                   ' A typed name matching no engineer must clear the assignment. The saved call
                   ' gets an empty engineer name and an empid of 0.
                   F.TextEdit1.Text = "Zzz"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal("", Session.Scalar("SELECT serviceengineer FROM callmain WHERE callid=@p0", CallID))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT empid FROM callmain WHERE callid=@p0", CallID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CallReportPostsTheServiceChargeKeepsItsCallFromDeletionIsPrintedAndDeletedAndRefusesNoCharge()
        Ui.Run(Sub()
                   ' Signing in directly, instead of through MasterTests.Open, lets the party,
                   ' ledgers and call be created before the main form is shown and the report form
                   ' opened.
                   Session.SignIn()
                   Dim PartyID = Picks.AddParty("Bala Stores", "Customer")
                   ' The customer's ledger ID is read from the party row, so its postings can be
                   ' checked by ledgerid.
                   Dim CustLedger = CInt(Session.Scalar("SELECT ledgerid FROM partymast WHERE partyid=@p0", PartyID))
                   Dim ServiceLedger = Picks.GroupLedger("Service Charges", "Service Income")
                   ' The call is stored under number 77 with the customer's ledger and no report
                   ' yet.
                   Dim CallID = CInt(Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, serviceengineer, empid, callnumberstr, ledgerid) OUTPUT INSERTED.CallID VALUES (77, @p0, 'Bala Stores', '', '', 'Chennai', '', '06/02/2026', 'No Power', 'Mani', 'Paid', 'False', @p1, @p2, 0, 'Suresh', 0, '77', @p3)", PartyID, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, CustLedger))
                   Session.Forms.Main.Show()
                   Session.Forms.Main.CallReportToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.CallReport
                   ' Typing the call number and pressing Enter loads the call into the report
                   ' form.
                   F.TextEdit7.Text = "77"
                   Session.Press(F.TextEdit7, Keys.Enter)
                   F.ComboBoxEdit2.Text = "Mains"
                   F.ComboBoxEdit3.Text = "Good"
                   F.MemoEdit2.Text = "Fuse Replaced"
                   F.ComboBoxEdit4.Text = "Closed"
                   ' A charge of 0 is refused before 500 is typed.
                   F.TextEdit3.Text = "0"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   Assert.Contains("Please Type SERVICE CHARGE..!!", Ui.Shown)
                   F.TextEdit3.Text = "500"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   F.TextEdit6.Text = "SB1"
                   ' The charge is credited to the ledger picked here, the one the setup created.
                   Pick(F.ComboBoxEdit5, "Service Charges")
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("CALL REPORT SAVED SUCCESSFULLY..!!", Ui.Shown)
                   ' The 500 is debited to the customer and credited to the service ledger. The
                   ' next check's subquery ties the credit to the customer debit's entryrefno, so
                   ' both sides belong to one voucher. The subquery needs the customer to have a
                   ' single Service row, which holds here.
                   Assert.Equal(500D, CDec(Session.Scalar("SELECT debit FROM transdata WHERE vouchertype='Service' AND ledgerid=@p0", CustLedger)))
                   Assert.Equal(500D, CDec(Session.Scalar("SELECT credit FROM transdata WHERE vouchertype='Service' AND ledgerid=@p0 AND entryrefno=(SELECT entryrefno FROM transdata WHERE vouchertype='Service' AND ledgerid=@p1)", ServiceLedger, CustLedger)))
                   ' The join through reportid checks that the saved report is linked back to its
                   ' call.
                   Assert.Equal("Fuse Replaced", Session.Scalar("SELECT callreport.reportdetail FROM callreport INNER JOIN callmain ON callmain.reportid=callreport.reportid WHERE callmain.callid=@p0", CallID))
                   F.TextEdit7.Text = "77"
                   Session.Press(F.TextEdit7, Keys.Enter)
                   ' The call is recalled before printing, and the printed text must include the
                   ' customer name line.
                   F.ToolStripButton5.PerformClick()
                   Assert.Contains("CUSTOMER NAME   : Bala Stores", F.TextBox2.Text)
                   Session.Forms.Main.CallRegisterToolStripMenuItem.PerformClick()
                   Pick(Session.Forms.CallRegister.ComboBoxEdit2, "77")
                   ' Deleting the call from the register is refused once a report exists for it,
                   ' and the call row stays.
                   Session.Forms.CallRegister.ToolStripButton2.PerformClick()
                   Assert.Contains("This SERVICE CALL REPORT ALREADY SUBMITTED..! NOT ABLE TO MODIFY/DELETE..!!", Ui.Shown)
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM callmain WHERE callid=@p0", CallID)))
                   ' Deleting the report on the report form removes its Service postings from the
                   ' customer's ledger.
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("CALL REPORT DELETED SUCCESSFULLY..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM transdata WHERE vouchertype='Service' AND ledgerid=@p0", CustLedger)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesRepTourSavesTheDaysPlacesIsRecalledAndDeletedAndRefusesAnEndBeforeTheStart()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesRepTourInfoToolStripMenuItem,
                                    Sub()
                                        ' The employee and the place are inserted in the setup
                                        ' action, so the form's lists include them.
                                        Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, emptype, department, designation, grade, active, slno) VALUES (@p0, 'Vijay', 'S7', 'Sales Executive', 'Sales', 'Executive', 'A', 'True', 7)", GeneralSetting.MyCompanyID)
                                        Session.Scalar("INSERT INTO mastplace (place) VALUES ('Salem')")
                                    End Sub)
                   Dim F = Session.Forms.SalesRepTour
                   Pick(F.ComboBoxEdit1, "Demo Company")
                   ' Focus moves to the employee combo before it is picked, as the find popup
                   ' later does for ComboBoxEdit5.
                   F.ComboBoxEdit2.Focus()
                   Pick(F.ComboBoxEdit2, "Vijay")
                   F.DateEdit1.DateTime = New Date(2026, 8, 4)
                   ' An end date one day before the start is refused. The end is then set equal to
                   ' the start, a one-day tour.
                   F.DateEdit2.DateTime = New Date(2026, 8, 3)
                   Session.Press(F.DateEdit2, Keys.Enter)
                   Assert.Contains("Please Type PROPER FROM - TO DATE..!!", Ui.Shown)
                   F.DateEdit2.DateTime = New Date(2026, 8, 4)
                   Session.Press(F.DateEdit2, Keys.Enter)
                   ' Enter is pressed twice on the day combo and twice on the places combo.
                   ' Between them, the first listed place is checked, and the assertions below
                   ' expect it to be the one the setup inserted.
                   Session.Press(F.ComboBoxEdit7, Keys.Enter)
                   Session.Press(F.ComboBoxEdit7, Keys.Enter)
                   F.CheckedComboBoxEdit1.Properties.Items(0).CheckState = CheckState.Checked
                   Session.Press(F.CheckedComboBoxEdit1, Keys.Enter)
                   Session.Press(F.CheckedComboBoxEdit1, Keys.Enter)
                   F.SimpleButton3.PerformClick()
                   ' The tour is stored per employee and date with its place and day type.
                   Assert.Equal("Salem", Session.Scalar("SELECT place FROM salesreptour WHERE empname='Vijay' and date='08/04/2026'"))
                   Assert.Equal("Full Day", Session.Scalar("SELECT tourday FROM salesreptour WHERE empname='Vijay' and date='08/04/2026'"))
                   ' The find popup lists the rep's tours of this year, which its Load opens, and not tour 90 of an earlier year.
                   Session.Scalar("INSERT INTO salesreptour (tourno, empid, compid, empname, compname, date, tourday, place, year, isattendance) SELECT 90, empid, compid, empname, 'Demo Company', '08/04/2025', 'Full Day', 'Salem', '2025-2026', 'False' FROM empmaster WHERE empname='Vijay'")
                   F.PopupContainerEdit1.ShowPopup()
                   Pick(F.ComboBoxEdit4, "Demo Company")
                   F.ComboBoxEdit5.Focus()
                   Pick(F.ComboBoxEdit5, "Vijay")
                   ' As in the supplier claim test, the protected OnClick is invoked through
                   ' reflection to raise the combo's Click. The list must then hold exactly the
                   ' current-year tour number.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit6, {EventArgs.Empty})
                   Assert.Equal({Session.Scalar("SELECT tourno FROM salesreptour WHERE empname='Vijay' and year=@p0", CompSetModule.CurAcYear)}, F.ComboBoxEdit6.Properties.Items.Cast(Of Object)())
                   ' The earlier-year tour is removed so the tour number read next is the saved
                   ' tour's, and the final count can reach 0.
                   Session.Scalar("DELETE FROM salesreptour WHERE tourno=90 and empname='Vijay'")
                   Pick(F.ComboBoxEdit3, CStr(Session.Scalar("SELECT tourno FROM salesreptour WHERE empname='Vijay'")))
                   ' Picking the tour number recalls it, and its place shows in the first grid
                   ' row.
                   Assert.Equal("Salem", F.DataGridView1.Item("TourCol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM salesreptour WHERE empname='Vijay'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewCalendarIsSavedSharedRecalledAndDeletedAndAnEmptyNameRefused()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem117)
                   Dim F = Session.Forms.CalendarNew
                   ' Enter on the empty name combo is refused before a name is typed.
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   Assert.Contains("Please Type/Select CALENDER NAME..!!", Ui.Shown)
                   F.ComboBoxEdit1.Text = "Field Visits"
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.TextBox1.Text = "Engineers on site"
                   Session.Press(F.TextBox1, Keys.Enter)
                   ' The second radio option and the check box are set before saving, and the
                   ' stored calendar must then be marked shared.
                   F.RadioGroup1.SelectedIndex = 1
                   Session.Press(F.RadioGroup1, Keys.Enter)
                   F.CheckEdit1.Checked = True
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Saved Successfully...!", Ui.Shown)
                   Assert.True(CBool(Session.Scalar("SELECT shared FROM calendarmast WHERE calendar='Field Visits'")))
                   Assert.Equal("Engineers on site", Session.Scalar("SELECT description FROM calendarmast WHERE calendar='Field Visits'"))
                   ' The form is closed and reopened from the menu, so the recall reads the
                   ' calendar from the table, not from the form's own state.
                   F.Close()
                   Session.Forms.Main.ToolStripMenuItem117.PerformClick()
                   F = Session.Forms.CalendarNew
                   F.ComboBoxEdit1.Text = "Field"
                   ' The row is found by calendar name within the list left by the typed prefix.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("CalendarCol", RowOf(F.DataGridView1, "CalendarCol", "Field Visits"))
                   Session.Press(F.DataGridView1, Keys.Enter)
                   Assert.Equal("Engineers on site", F.TextBox1.Text)
                   ' The recalled calendar is deleted from the reopened form, leaving no row under
                   ' its name.
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM calendarmast WHERE calendar='Field Visits'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CallRegisterViewsTheCallsOfTheDatesAndRecallsThePickedOne()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CallRegisterToolStripMenuItem,
                                    Sub()
                                        ' OUTPUT INSERTED.callid gives the header's ID, which the
                                        ' material row below needs.
                                        Dim ID = Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, ledgerid) OUTPUT INSERTED.callid VALUES (7, 0, 'Vel Stores', '', '', 'Salem', '', '06/10/2026', 'Fan Noise', 'Mani', 'Paid', 'True', @p0, @p1, 0, 0)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                        Session.Scalar("INSERT INTO callsub (callid, callnumber, slno, material, qty, description, compid, year) VALUES (@p0, 7, 1, 'Fan', 1, '', @p1, @p2)", ID, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                    End Sub)
                   Dim F = Session.Forms.CallRegister
                   ' The date range spans the month of the seeded call.
                   F.DateEdit3.DateTime = New Date(2026, 6, 1) : F.DateEdit4.DateTime = New Date(2026, 6, 30)
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal("Vel Stores", F.DataGridView3.Item("customernamecol", 0).Value)
                   ' Enter on the first row recalls that call. The form then hides GroupControl7
                   ' and shows the call's complaint in the memo.
                   Session.Press(F.DataGridView3, Keys.Enter)
                   Assert.False(F.GroupControl7.Visible)
                   Assert.Equal("Fan Noise", F.MemoEdit1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CallRegisterRecallsEachCallWithItsOwnMaterialRows()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CallRegisterToolStripMenuItem,
                                    Sub()
                                        ' Call 71 gets two material rows and call 72 gets one,
                                        ' each stored with slno 1.
                                        For Each CallNo In {71, 72}
                                            Dim ID = Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, ledgerid) OUTPUT INSERTED.callid VALUES (@p0, 0, 'Register Stores', '', '', 'Salem', '', '06/12/2026', 'No Cooling', 'Mani', 'Paid', 'True', @p1, @p2, 0, 0)", CallNo, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                            For Each Material In If(CallNo = 71, {"Compressor", "Relay"}, {"Gas Pipe"})
                                                Session.Scalar("INSERT INTO callsub (callid, callnumber, slno, material, qty, description, compid, year) VALUES (@p0, @p1, 1, @p2, 1, '', @p3, @p4)", ID, CallNo, Material, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                            Next
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.CallRegister
                   Pick(F.ComboBoxEdit2, "71")
                   Assert.Equal(2, F.DataGridView1.RowCount)
                   ' Picking 72 after 71 must show 1 row, not 3, so the previous call's material
                   ' rows are cleared before the new call's rows are loaded.
                   Pick(F.ComboBoxEdit2, "72")
                   Assert.Equal(1, F.DataGridView1.RowCount)
                   Assert.Equal("Gas Pipe", F.DataGridView1.Item("materialnamecol1", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub CallReportListsEachReportOfTheDatesOnItsOwnRowPrintsTheWholeComplaintAndAsksForABlankCharge()
        ' The complaint is longer than 50 characters, and the print check looks for its tail from
        ' the 50th character on.
        Const Complaint As String = "Display Flickers On Start And Goes Blank After Ten Minutes Of Use"
        Ui.Run(Sub()
                   Session.SignIn()
                   For Each CallNo In {83, 84}
                       ' Each call gets its own customer name and a report attended on its own
                       ' day, one day apart.
                       Dim ID = Session.Scalar("INSERT INTO callmain (callnumber, customerid, customername, street, area, place, pincode, date, complaint, callreceivedby, calltype, ismaterialrecd, compid, year, reportid, serviceengineer, empid, callnumberstr, ledgerid) OUTPUT INSERTED.callid VALUES (@p0, 0, @p1, '', '', 'Salem', '', '11/02/2026', @p2, 'Mani', 'Paid', 'False', @p3, @p4, 0, 'Suresh', 0, @p5, 0)", CallNo, "Report Client " & CallNo, Complaint, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, CStr(CallNo))
                       Session.Scalar("INSERT INTO callreport (attendeddate, reportdetail, paymentby, compid, year, callid) VALUES (@p0, 'Checked', 'Cash', @p1, @p2, @p3)", If(CallNo = 83, "11/03/2026", "11/04/2026"), GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, ID)
                   Next
                   Session.Forms.Main.Show()
                   Session.Forms.Main.CallReportToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.CallReport
                   ' The range covers both attended days, so the two reports must each appear on a
                   ' row of their own.
                   F.DateEdit6.DateTime = New Date(2026, 11, 3) : F.DateEdit5.DateTime = New Date(2026, 11, 4)
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal(2, F.DataGridView3.RowCount)
                   ' The row of call 84 is found by its number rather than by position in the
                   ' list.
                   Assert.Equal("Report Client 84", F.DataGridView3.Item("customernamecol", RowOf(F.DataGridView3, "callnocol", 84)).Value)
                   F.TextEdit7.Text = "83"
                   Session.Press(F.TextEdit7, Keys.Enter)
                   ' After call 83 is recalled, its charge is blanked and Enter must be refused.
                   F.TextEdit3.Text = ""
                   Session.Press(F.TextEdit3, Keys.Enter)
                   Assert.Contains("Please Type SERVICE CHARGE..!!", Ui.Shown)
                   F.ToolStripButton5.PerformClick()
                   ' Substring(50) is the text past the first 50 characters, so the printout must
                   ' carry the complaint beyond that length.
                   Assert.Contains(Complaint.Substring(50), F.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewCalendarNameTypedAfterRecallingAnotherIsSavedAsANewCalendar()
        Ui.Run(Sub()
                   ' An existing non-shared calendar with its own description is seeded for the
                   ' current year.
                   MasterTests.Open(Function(M) M.ToolStripMenuItem117, Sub() Session.Scalar("INSERT INTO calendarmast (calendar, description, shared, active, username, userid, year) VALUES ('Audit Visits', 'Yearly audit', 'False', 'True', 'admin', 1, @p0)", CompSetModule.CurAcYear))
                   Dim F = Session.Forms.CalendarNew
                   F.ComboBoxEdit1.Text = "Audit"
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("CalendarCol", RowOf(F.DataGridView1, "CalendarCol", "Audit Visits"))
                   ' Recalling the existing calendar puts it on the form before the new name is
                   ' typed over it.
                   Session.Press(F.DataGridView1, Keys.Enter)
                   F.ComboBoxEdit1.Text = "Board Meetings"
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.TextBox1.Text = "Quarterly board"
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   ' The new name is saved as its own row with the new description.
                   Assert.Equal("Quarterly board", Session.Scalar("SELECT description FROM calendarmast WHERE calendar='Board Meetings'"))
                   ' The recalled calendar keeps its own description, so typing a new name after a
                   ' recall starts a new calendar rather than renaming the old one.
                   Assert.Equal("Yearly audit", Session.Scalar("SELECT description FROM calendarmast WHERE calendar='Audit Visits'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCallTakesTheBlankAddressOfTheCustomerPickedAfterAnother()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CallRegisterToolStripMenuItem,
                                    Sub()
                                        Picks.AddParty("Register Full Address", "Customer")
                                        ' The second customer's street, area and pincode are NULL,
                                        ' while the first keeps its full address.
                                        Session.Scalar("UPDATE partymast SET street=NULL, area=NULL, pincode=NULL WHERE partyid=@p0", Picks.AddParty("Register No Address", "Customer"))
                                    End Sub)
                   Dim F = Session.Forms.CallRegister
                   Try
                       F.TextEdit2.Text = "Register Full"
                       Session.Press(F.TextEdit2, Keys.Enter)
                       ' The first customer's area fills TextEdit4.
                       Assert.Equal("Anna Nagar", F.TextEdit4.Text)
                       F.TextEdit2.Text = "Register No"
                       Session.Press(F.TextEdit2, Keys.Enter)
                       ' Picking the address-less customer next must blank the area rather than
                       ' keep the previous customer's.
                       Assert.Equal("", F.TextEdit4.Text)
                   Finally
                       ' The customer list of other tests reads every party's address as text.
                       Session.Scalar("UPDATE partymast SET street='', area='', pincode='' WHERE name='Register No Address'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WarrantyDeliveryTakesTheAddressOfTheSameNamedCustomerPickedInTheList()
        Ui.Run(Sub()
                   Dim Second As Integer
                   MasterTests.Open(Function(M) M.CustomerSubmissionToolStripMenuItem,
                                    Sub()
                                        Picks.AddParty("Twin Traders", "Customer")
                                        ' The second twin's ID is kept to find its row and to
                                        ' restore it afterwards. Its area is NULL and its pincode
                                        ' is its own.
                                        Second = Picks.AddParty("Twin Traders", "Customer")
                                        Session.Scalar("UPDATE partymast SET area=NULL, pincode='600099' WHERE partyid=@p0", Second)
                                    End Sub)
                   Dim D = Session.Forms.WarrentyDelivery
                   Try
                       D.TextEdit2.Text = "Twin"
                       ' With nothing highlighted yet, Enter on the typed name takes the first
                       ' twin's area.
                       Session.Press(D.TextEdit2, Keys.Enter)
                       Assert.Equal("Anna Nagar", D.TextEdit4.Text)
                       D.TextEdit2.Text = "Twin"
                       ' The second twin's row is highlighted through PartyIDCol, and Enter in the
                       ' grid takes its blank area and its own pincode.
                       D.PartyMastQueryDataGridView.CurrentCell = D.PartyMastQueryDataGridView.Item(0, RowOf(D.PartyMastQueryDataGridView, "PartyIDCol", Second))
                       Session.Press(D.PartyMastQueryDataGridView, Keys.Enter)
                       Assert.Equal("", D.TextEdit4.Text)
                       Assert.Equal("600099", D.TextEdit6.Text)
                       D.TextEdit2.Text = "Twin"
                       D.PartyMastQueryDataGridView.CurrentCell = D.PartyMastQueryDataGridView.Item(0, RowOf(D.PartyMastQueryDataGridView, "PartyIDCol", Second))
                       ' The same row is highlighted again, but Enter is pressed in the name box
                       ' this time. The highlighted twin's pincode must still be taken.
                       Session.Press(D.TextEdit2, Keys.Enter)
                       Assert.Equal("600099", D.TextEdit6.Text)
                   Finally
                       ' The customer list of other tests reads every party's address as text.
                       Session.Scalar("UPDATE partymast SET area='' WHERE partyid=@p0", Second)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WarrantyDeliveryAndReceiveAskForAServiceChargeLeftBlank()
        Ui.Run(Sub()
                   ' The delivery form opens through MasterTests.Open and the receive form from
                   ' the main menu, so both are open for the loop.
                   MasterTests.Open(Function(M) M.CustomerSubmissionToolStripMenuItem)
                   Session.Forms.Main.ReplacementReceiveToolStripMenuItem.PerformClick()
                   For Each Charge In {Session.Forms.WarrentyDelivery.TextEdit12, Session.Forms.WarrentyReceive.TextEdit12}
                       ' Shown is cleared before each press, so the check after it can pass only
                       ' on the refusal caused by this form's press.
                       Ui.Shown.Clear()
                       Charge.Text = ""
                       Session.Press(Charge, Keys.Enter)
                       Assert.Contains("Please Type SERVICE CHARGE..!!", Ui.Shown)
                       ' The blank charge is refused, and the box is left showing 0.00 instead of
                       ' staying empty.
                       Assert.Equal("0.00", Charge.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub WarrantyDeliveryTakesTheClaimLinePickedAmongLinesOfTheSameItem()
        Ui.Run(Sub()
                   Dim PartyID As Integer
                   MasterTests.Open(Function(M) M.CustomerSubmissionToolStripMenuItem,
                                    Sub()
                                        PartyID = Picks.AddParty("Two Claims", "Customer")
                                        For Each RefNo In {61, 62}
                                            ' Two claim lines of the same item for one customer
                                            ' are seeded with claimrefno 61 and 62, each under its
                                            ' own claimid.
                                            Session.Scalar("INSERT INTO claimsub (claimid, claimrefno, customerid, itemcode, itemname, qty, qtyunit, itemid, slno, compid, year, description, godid, godname, isreturn, returnid, isdelivery, deliveryid) VALUES (@p0, @p0, @p1, 'K01', 'Kettle', 1, 'Nos', 0, 1, @p2, @p3, '', 0, '', 'False', 0, 'False', 0)", RefNo, PartyID, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                        Next
                                    End Sub)
                   Dim D = Session.Forms.WarrentyDelivery
                   ' The fill stops short of the item box, leaving TextEdit19 for the partial item
                   ' name typed next.
                   Entry.Fill(D, D.TextEdit19, "TextEdit2=Two Claims", "TextEdit9=TN01", "TextEdit7=RC-61")
                   D.TextEdit19.Text = "Ket"
                   Session.Press(D.TextEdit19, Keys.Down)
                   ' The line with reference 62 is highlighted through its reference column, not
                   ' by its position.
                   D.DGVClaimSubmitSub.CurrentCell = D.DGVClaimSubmitSub.Item(0, RowOf(D.DGVClaimSubmitSub, "ClaimRefNoCol1", 62))
                   Session.Press(D.DGVClaimSubmitSub, Keys.Enter)
                   ' The delivered line must carry reference 62, the highlighted one, rather than
                   ' 61.
                   Assert.Equal(62, CInt(D.DataGridView1.Item("claimrefnocol", 0).Value))
               End Sub)
    End Sub
End Class
