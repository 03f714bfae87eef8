' Drives the master, sorting and ledger-view forms through Main's menu and checks each result
' against the database. Open signs in, runs an optional Data action that inserts the rows a test
' needs, shows Main and clicks the chosen menu item; OnDialog does the same for forms Main opens
' modally, using a timer to run the test's steps while the dialog is up. Every test runs inside
' Ui.Run, types into the form's controls, presses Enter through them with Session.Press, and reads
' refusals from Ui.Shown. Session.Scalar both seeds rows and reads results, binding extra
' arguments to @p0, @p1 in order. Several tests depend on rows earlier tests leave behind, such as
' the reserved groups.
Imports easyaccount

''' <summary>Ledgers, groups, voucher types, budgets and tax masters, each opened from Main's menu.</summary>
Public Class MasterTests
    ''' <summary>Signs in, makes the rows a test needs (Data), and presses one of Main's menu items.</summary>
    Friend Shared Sub Open(ByVal Item As Func(Of Main, ToolStripItem), Optional ByVal Data As Action = Nothing)
        ' Signing in comes first because several Data actions insert rows keyed by
        ' GeneralSetting.MyCompanyID or CompSetModule.CurAcYear.
        Session.SignIn()
        ' Data runs before the menu click, so its rows exist by the time the form is opened and
        ' can be found by name or ID.
        If Data IsNot Nothing Then Data()
        Session.Forms.Main.Show()
        ' Item picks the menu entry from the shown Main instance, and PerformClick raises its
        ' Click handler as a user's click would.
        Item(Session.Forms.Main).PerformClick()
    End Sub

    <Fact>
    Public Sub VATMasterSavesAVatAndRefusesAnEmptyDescription()
        Ui.Run(Sub()
                   Open(Function(M) M.VATMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.VATMast
                   ' The type is set but the description is left empty, so the Enter that follows
                   ' must be refused before anything is saved.
                   Frm.ComboBoxEdit1.Text = "Exempt"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Select/Type VAT Description..!!", Ui.Shown)
                   Frm.ComboBoxEdit1.Text = "VAT"
                   Frm.TextEdit1.Text = "Test VAT 5"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "5"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   ' The query filters on both description and tax type, so it only passes if the
                   ' row was stored under "VAT" and not the "Exempt" chosen first.
                   Assert.Equal(5D, CDec(Session.Scalar("SELECT vatper FROM vatmast WHERE vatdesc = 'Test VAT 5' AND taxtype = 'VAT'")))
               End Sub)
    End Sub
    <Fact>
    Public Sub ExciseMasterSavesADutyAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Open(Function(M) M.ExciseMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.MastExcise
                   ' Enter on the still-empty duty name brings up the refusal; no text has been
                   ' typed yet.
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Select/Type EXCISE DUTY..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "Test Excise Duty"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "12"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' Success is judged only by the stored rate: the 12 typed into the second field
                   ' must come back from the tax column.
                   Assert.Equal(12D, CDec(Session.Scalar("SELECT tax FROM excisemast WHERE exciseduty = 'Test Excise Duty'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FBTCategoryMasterSavesACategoryAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Open(Function(M) M.FBTCategoryMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.MastFBT
                   ' Enter on the empty category name is the refused case.
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Select/Type FRINGE BENEFIT TAX GATEGORY..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "Test FBT Category"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "115WB(2)(A)"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Frm.TextEdit3.Text = "20"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The 20 typed into the third field must be stored as the category's
                   ' percentage.
                   Assert.Equal(20D, CDec(Session.Scalar("SELECT percentage FROM fbtcat WHERE fbtcat = 'Test FBT Category'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FBTListMasterAddsATypeToACategoryAndRefusesAZeroRate()
        Ui.Run(Sub()
                   ' The list form looks its category up by name, so the category is inserted
                   ' straight into the table rather than made through its own master.
                   Session.Scalar("INSERT INTO fbtcat (fbtcat, sectioncode, percentage) VALUES ('List FBT Category', '115WB', 30)")
                   Open(Function(M) M.FBTListMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.FBTTypeList
                   Frm.TextEdit1.Text = "List FBT Category"
                   Frm.TextEdit1.Focus()
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit4.Text = "Test Assessee Type"
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   ' A rate of 0 is typed and entered to provoke the refusal before the real rate
                   ' is given.
                   Frm.TextEdit6.Text = "0"
                   Session.Press(Frm.TextEdit6, Keys.Enter)
                   Assert.Contains("Please Type FBT %..!!", Ui.Shown)
                   Frm.TextEdit6.Text = "30"
                   ' Enter is pressed in each of the four fields in turn, the rate field included
                   ' again now that it holds 30.
                   For Each Edit In {Frm.TextEdit6, Frm.TextEdit7, Frm.TextEdit8, Frm.TextEdit9}
                       Session.Press(Edit, Keys.Enter)
                   Next
                   Frm.SimpleButton1.PerformClick()
                   ' The join through fbtid ties the saved type to the category picked by name, so
                   ' a row under any other category would not match.
                   Assert.Equal(30D, CDec(Session.Scalar("SELECT fbt FROM fbtlist INNER JOIN fbtcat ON fbtlist.fbtid = fbtcat.fbtid WHERE typename = 'Test Assessee Type' AND fbtcat.fbtcat = 'List FBT Category'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FBTListMasterAddsATypeThatAnotherCategoryHolds()
        Ui.Run(Sub()
                   ' OUTPUT INSERTED.FBTID makes the insert return the new category's ID, which
                   ' Scalar hands back for the next insert to bind as @p0.
                   Dim OtherID = CInt(Session.Scalar("INSERT INTO fbtcat (fbtcat, sectioncode, percentage) OUTPUT INSERTED.FBTID VALUES ('Other FBT Category', '115WB', 30)"))
                   ' The same type name already exists under the other category with a rate of 10,
                   ' which the save under the second category must leave alone.
                   Session.Scalar("INSERT INTO fbtlist (fbtid, typename, fbt, surcharge, educess, shecess) VALUES (@p0, 'Shared Assessee Type', 10, 0, 0, 0)", OtherID)
                   Session.Scalar("INSERT INTO fbtcat (fbtcat, sectioncode, percentage) VALUES ('Second FBT Category', '115WB', 20)")
                   Open(Function(M) M.FBTListMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.FBTTypeList
                   Frm.TextEdit1.Text = "Second FBT Category"
                   Frm.TextEdit1.Focus()
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit4.Text = "Shared Assessee Type"
                   Session.Press(Frm.TextEdit4, Keys.Enter)
                   Frm.TextEdit6.Text = "25"
                   For Each Edit In {Frm.TextEdit6, Frm.TextEdit7, Frm.TextEdit8, Frm.TextEdit9}
                       Session.Press(Edit, Keys.Enter)
                   Next
                   Frm.SimpleButton1.PerformClick()
                   ' The type gets its own 25 row under the chosen category even though its name
                   ' is already used elsewhere.
                   Assert.Equal(25D, CDec(Session.Scalar("SELECT fbt FROM fbtlist INNER JOIN fbtcat ON fbtlist.fbtid = fbtcat.fbtid WHERE typename = 'Shared Assessee Type' AND fbtcat.fbtcat = 'Second FBT Category'")))
                   ' The other category's row still holds 10, so saving under the second category
                   ' neither moved nor overwrote it.
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT fbt FROM fbtlist WHERE typename = 'Shared Assessee Type' AND fbtid = @p0", OtherID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSTCSCategoryMasterSavesATdsCategoryAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Open(Function(M) M.TCSCategoryMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.TDSTCSMast
                   ' Enter on the first combo keeps its current choice, which the refusal message
                   ' that follows shows is the TDS side.
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   ' The category name is still empty here, so this Enter is the refused case.
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Select/Type TDS GATEGORY..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "Test TDS Category"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "194C"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Frm.TextEdit3.Text = "94C"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The section code comes back as a string and is compared directly, with no
                   ' conversion.
                   Assert.Equal("194C", Session.Scalar("SELECT sectioncode FROM tdscat WHERE tdscat = 'Test TDS Category'"))
               End Sub)
    End Sub

    ''' <summary>A payee category with its rates, under a TDS or TCS category picked by name: the two payee masters.</summary>
    Private Shared Sub SavePayee(ByVal Frm As Form, ByVal Category As String, ByVal Payee As String)
        ' Finds a control by name anywhere in the form's nested containers; indexing the result
        ' with 0 throws if no control has that name. Working by name lets the TDS and TCS payee
        ' forms, typed only as Form, share this routine, so both must use the same control names.
        Dim C = Function(Name As String) Frm.Controls.Find(Name, True)(0)
        C("TextEdit1").Text = Category
        C("TextEdit1").Focus()
        ' Enter in the category field with its name typed selects that existing category for the
        ' payee rows.
        Session.Press(C("TextEdit1"), Keys.Enter)
        C("ComboBoxEdit1").Text = Payee
        Session.Press(C("ComboBoxEdit1"), Keys.Enter)
        ' A limit of 0 is entered first so each caller can assert its own refusal text, threshold
        ' for TDS and exemption for TCS.
        C("TextEdit5").Text = "0"
        Session.Press(C("TextEdit5"), Keys.Enter)
        ' After the refusal the limit becomes 50000 and the rate 2; callers check for that 2 in
        ' the stored row.
        C("TextEdit5").Text = "50000"
        C("TextEdit6").Text = "2"
        ' Enter goes through the limit field again and on through the remaining four fields before
        ' the save.
        For Each Edit In {"TextEdit5", "TextEdit6", "TextEdit7", "TextEdit8", "TextEdit9"}
            Session.Press(C(Edit), Keys.Enter)
        Next
        ' CType needs SimpleButton1 to be a Button (or derive from one); otherwise the cast throws
        ' before anything is clicked.
        CType(C("SimpleButton1"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub TDSPayeeCategorySavesRatesAndRefusesANoLimit()
        Ui.Run(Sub()
                   ' The TDS category must exist beforehand because SavePayee selects it by name.
                   Session.Scalar("INSERT INTO tdscat (tdscat, sectioncode, paymentcode) VALUES ('Payee TDS Category', '194J', '94J')")
                   Open(Function(M) M.ToolStripMenuItem75)
                   ' SavePayee works on Session.Forms.TDSCategory, the form this menu click opens.
                   SavePayee(Session.Forms.TDSCategory, "Payee TDS Category", "Company")
                   Assert.Contains("Please Type THRESHOLD LIMIT AMOUNT..!!", Ui.Shown)
                   ' The 2 is the rate SavePayee types after the refused zero limit, so the row
                   ' proves the form went on to save after the refusal.
                   Assert.Equal(2D, CDec(Session.Scalar("SELECT tds FROM tdspayeelist WHERE tdscat = 'Payee TDS Category' AND payeecat = 'Company'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TCSPayeeCategorySavesRatesAndRefusesANoLimit()
        Ui.Run(Sub()
                   Session.Scalar("INSERT INTO tcscat (tcscat, sectioncode, paymentcode) VALUES ('Payee TCS Category', '206C', '6CE')")
                   Open(Function(M) M.TCSPayeeCategoryMasterToolStripMenuItem)
                   SavePayee(Session.Forms.TCSCategory, "Payee TCS Category", "Company")
                   Assert.Contains("Please Type EXEMPTION LIMIT AMOUNT..!!", Ui.Shown)
                   ' Same check as the TDS case, read from the tcs column of the TCS payee table.
                   Assert.Equal(2D, CDec(Session.Scalar("SELECT tcs FROM tcspayeelist WHERE tcscat = 'Payee TCS Category' AND payeecat = 'Company'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TCSPayeeCategorySavesACollecteeKeptUnderAnotherCategory()
        Ui.Run(Sub()
                   Session.Scalar("INSERT INTO tcscat (tcscat, sectioncode, paymentcode) VALUES ('Other TCS Category', '206C', '6CE')")
                   ' INSERT ... SELECT copies tcsid and the name from the category row, binding
                   ' the seeded "Firm" row to the other category with a rate of 1.
                   Session.Scalar("INSERT INTO tcspayeelist (tcsid, payeecat, thresholdlimitfrom, limitto, tcs, surcharge, educess, shecess, tcscat) SELECT tcsid, 'Firm', 0, 1000, 1, 0, 0, 0, tcscat FROM tcscat WHERE tcscat = 'Other TCS Category'")
                   Session.Scalar("INSERT INTO tcscat (tcscat, sectioncode, paymentcode) VALUES ('Chosen TCS Category', '206C', '6CF')")
                   Open(Function(M) M.TCSPayeeCategoryMasterToolStripMenuItem)
                   ' The same payee name "Firm" is saved under a second category, which must give
                   ' it its own row rather than be blocked or merged.
                   SavePayee(Session.Forms.TCSCategory, "Chosen TCS Category", "Firm")
                   ' A rate of 2 under the chosen category shows a new row was written; the seeded
                   ' row under the other category carries 1 and cannot match this filter.
                   Assert.Equal(2D, CDec(Session.Scalar("SELECT tcs FROM tcspayeelist WHERE tcscat = 'Chosen TCS Category' AND payeecat = 'Firm'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSPayeeCategoryRefusesAnEmptySurcharge()
        Ui.Run(Sub()
                   Open(Function(M) M.ToolStripMenuItem75)
                   Dim Frm = Session.Forms.TDSCategory
                   ' No category is chosen; emptying the surcharge field and pressing Enter is
                   ' enough to be refused.
                   Frm.TextEdit7.Text = ""
                   Session.Press(Frm.TextEdit7, Keys.Enter)
                   Assert.Contains("Please Type SURCHARGE %..!!", Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub LedgerOpeningEntryChangesAnOpeningAndRefusesANegativeOne()
        Ui.Run(Sub()
                   Dim ID As Integer
                   ' Ledger returns the new ledger's ID, which the Data lambda stores in ID before
                   ' the form opens; the 100 is its starting opening.
                   Open(Function(M) M.LedgerOpeningEntryToolStripMenuItem, Sub() ID = VoucherTests.Ledger("Opening Test Ledger", "Sundry Debtors", 100))
                   Dim Frm = Session.Forms.LedgerOpenChange
                   ' Picks.RowOf gives the index of the grid row whose LedgerIDCol holds the ID,
                   ' so the test edits that ledger's row whatever the grid order.
                   Dim Row = Frm.DataGridView1.Rows(Picks.RowOf(Frm.DataGridView1, "LedgerIDCol", ID))
                   ' A negative opening is refused on save, and the message names the ledger.
                   Row.Cells("OpBalanceCol").Value = "-5"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type OPENING BALANCE for Opening Test Ledger..!!", Ui.Shown)
                   Row.Cells("OpBalanceCol").Value = "750"
                   Row.Cells("DrCrCol").Value = "Cr"
                   Frm.SimpleButton1.PerformClick()
                   ' The filter also requires Cr, so both the new amount and the changed side must
                   ' have been written to the year row.
                   Assert.Equal(750D, CDec(Session.Scalar("SELECT opbalance FROM ledgermastyear WHERE ledgerid = @p0 AND drcr = 'Cr'", ID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub LedgerNameSortingSavesSortNumbersAndRefusesAnEmptyOne()
        Ui.Run(Sub()
                   Dim ID As Integer
                   Open(Function(M) M.LedgerNameSortingToolStripMenuItem, Sub() ID = VoucherTests.Ledger("Sorting Test Ledger", "Sundry Debtors"))
                   Dim Frm = Session.Forms.LedgerSort
                   Dim Row = Frm.DataGridView1.Rows(Picks.RowOf(Frm.DataGridView1, "LedgerIDCol", ID))
                   ' An empty sort number is refused on save with the ledger's name in the
                   ' message.
                   Row.Cells("SortNoCol").Value = ""
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SORT NUMBER for Sorting Test Ledger..!!", Ui.Shown)
                   Row.Cells("SortNoCol").Value = "7"
                   Frm.SimpleButton1.PerformClick()
                   ' The 7 lands in ledgermast itself, not in the year table.
                   Assert.Equal(7, CInt(Session.Scalar("SELECT sortno FROM ledgermast WHERE ledgerid = @p0", ID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub GroupNameSortingSavesSortNumbers()
        Ui.Run(Sub()
                   Open(Function(M) M.GroupNameSortingToolStripMenuItem)
                   Dim Frm = Session.Forms.GroupSort
                   ' groupname IS NULL picks the base Sundry Debtors row; groups made under it,
                   ' like the one the next test adds, keep Sundry Debtors as subgroup but carry a
                   ' groupname of their own.
                   Dim ID = CInt(Session.Scalar("SELECT groupid FROM grpmast WHERE subgroup = 'Sundry Debtors' AND groupname IS NULL AND compid = @p0", GeneralSetting.MyCompanyID))
                   ' The sort number is typed straight into that group's row, found by its ID.
                   Frm.DataGridView1.Rows(Picks.RowOf(Frm.DataGridView1, "GroupIDCol", ID)).Cells("SortNoCol").Value = "3"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Equal(3, CInt(Session.Scalar("SELECT sortno FROM grpmast WHERE groupid = @p0", ID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub GroupMasterAddsAGroupUnderASubGroupAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Open(Function(M) M.GroupMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.MastGroup
                   Frm.RadioGroup1.SelectedIndex = 0
                   Frm.ComboBoxEdit1.Focus()
                   ' Picks.Pick chooses the head and then the subgroup from each combo's list,
                   ' each after focusing it.
                   Picks.Pick(Frm.ComboBoxEdit1, "Assets")
                   Frm.ComboBoxEdit2.Focus()
                   Picks.Pick(Frm.ComboBoxEdit2, "Sundry Debtors")
                   ' The group name combo is still empty, so Enter here is refused.
                   Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                   Assert.Contains("Please Type GROUP NAME..!!", Ui.Shown)
                   Frm.ComboBoxEdit3.Text = "North Debtors"
                   Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                   Frm.CheckEdit1.Checked = True
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The new group is stored with its chosen subgroup under the signed-in company.
                   Assert.Equal("Sundry Debtors", Session.Scalar("SELECT subgroup FROM grpmast WHERE groupname = 'North Debtors' AND compid = @p0", GeneralSetting.MyCompanyID))
                   ' A reserved group of the other head, picked in the tree and saved again, stays one row.
                   Dim Node = Frm.TreeView1.Nodes(0)
                   ' Walks down from the first root node one level per name; First throws if any
                   ' level lacks a child with that text, so the reserved groups must already exist
                   ' in the tree.
                   For Each Part In {"Profit & Loss Account", "Profit & Loss Expense Account", "Indirect Expenses", "Agent Commission"}
                       Node = Node.Nodes.Cast(Of TreeNode)().First(Function(N) N.Text = Part)
                   Next
                   Frm.TreeView1.SelectedNode = Node
                   ' Selecting the node fills the head combo from the tree, which proves the form
                   ' took the group's place from the selection.
                   Assert.Equal("Profit & Loss Expense Account", Frm.ComboBoxEdit1.Text)
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' A count of 1 shows the re-save of the reserved group updated its row instead
                   ' of adding a second one.
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM grpmast WHERE groupname = 'Agent Commission' AND compid = @p0", GeneralSetting.MyCompanyID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewVoucherTypeSavesItsGroupsAndRefusesARowWithoutSide()
        Ui.Run(Sub()
                   Open(Function(M) M.NewVoucherTypeToolStripMenuItem)
                   Dim Frm = Session.Forms.VoucherType
                   ' The voucher name is set before the type, and Enter on the type moves on to
                   ' picking groups.
                   Frm.ComboBoxEdit2.Text = "Staff Journal"
                   Frm.ComboBoxEdit1.Text = "Journal"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.TextEdit1.Text = "Sundry Debtors"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   ' With neither side checked, Enter through both check boxes brings up the
                   ' debit-or-credit refusal.
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   Assert.Contains("Please Select DEBIT or CREDIT..!!", Ui.Shown)
                   ' Checking the second box and entering it again accepts the row; the saved
                   ' row's credit column reads 'True'.
                   Frm.CheckEdit2.Checked = True
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   Assert.Equal("Sundry Debtors", Session.Scalar("SELECT groupname FROM vtypestru WHERE vouchername = 'Staff Journal' AND vouchertype = 'Journal' AND credit = 'True'"))
                   ' Loaded again by name and saved under another type, the name keeps only the new type's rows.
                   Frm.ComboBoxEdit2.Text = "Staff Journal"
                   ' Enter on the name loads the saved structure back before its type is changed.
                   Session.Press(Frm.ComboBoxEdit2, Keys.Enter)
                   Frm.ComboBoxEdit1.Text = "Payment"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' None of the old Journal rows remain under the name, and exactly one Payment
                   ' row was written in their place.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM vtypestru WHERE vouchername = 'Staff Journal' AND vouchertype = 'Journal'")))
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM vtypestru WHERE vouchername = 'Staff Journal' AND vouchertype = 'Payment'")))
                   ' Back under Journal, so the payment entries of the tests after this offer no second payment voucher name.
                   Session.Scalar("UPDATE vtypestru SET vouchertype = 'Journal' WHERE vouchername = 'Staff Journal'")
               End Sub)
    End Sub

    <Fact>
    Public Sub InventoryVoucherTypeSavesItsItems()
        Ui.Run(Sub()
                   ' The Data action makes item VT-001 so the item code typed below can be found.
                   Open(Function(M) M.CreateInventoryVoucherTypeToolStripMenuItem,
                        Sub() SalesTests.Item("VT-001", "Voucher Item", 10))
                   Dim Frm = Session.Forms.VTypeItems
                   Frm.ComboBoxEdit1.Text = "Sales"
                   Frm.ComboBoxEdit1.ClosePopup()
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.ComboBoxEdit2.Text = "Sales"
                   Frm.ComboBoxEdit2.ClosePopup()
                   Session.Press(Frm.ComboBoxEdit2, Keys.Enter)
                   Frm.TextEdit18.Text = "VT-001"
                   Session.Press(Frm.TextEdit18, Keys.Enter)
                   ' Enter is pressed twice in the item code field before saving.
                   Session.Press(Frm.TextEdit18, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The item is stored against the chosen type and name for the signed-in
                   ' company.
                   Assert.Equal("VT-001", Session.Scalar("SELECT itemcode FROM vtypeitems WHERE vouchertype = 'Sales' AND vouchername = 'Sales' AND compid = @p0", GeneralSetting.MyCompanyID))
               End Sub)
    End Sub

    <Fact>
    Public Sub InventoryVoucherTypeDeletesItsItems()
        Ui.Run(Sub()
                   Open(Function(M) M.CreateInventoryVoucherTypeToolStripMenuItem,
                        Sub() Session.Scalar("INSERT INTO vtypeitems (vouchertype, vouchername, itemcode, compid) VALUES ('Sales Order', 'Sales Order', 'VT-002', @p0)", GeneralSetting.MyCompanyID))
                   Dim Frm = Session.Forms.VTypeItems
                   Frm.ComboBoxEdit1.Text = "Sales Order"
                   Frm.ComboBoxEdit1.ClosePopup()
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.ComboBoxEdit2.Text = "Sales Order"
                   Frm.ComboBoxEdit2.ClosePopup()
                   Session.Press(Frm.ComboBoxEdit2, Keys.Enter)
                   ' The delete is run with both combos loaded for the type and name.
                   Frm.ToolStripButton2.PerformClick()
                   ' The count has no company filter, so it must be zero across all companies for
                   ' that type and name.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM vtypeitems WHERE vouchertype = 'Sales Order' AND vouchername = 'Sales Order'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BudgetIsSavedForAPeriodAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Open(Function(M) M.CreateABudgetToolStripMenuItem)
                   Dim Frm = Session.Forms.BudgetMast
                   ' Enter on the empty budget name combo is the refused case.
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Assert.Contains("Please Select/Type BUDGET NAME..!!", Ui.Shown)
                   Frm.ComboBoxEdit1.Text = "First Quarter"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   ' The date text is day first, which the final assertion relies on when it reads
                   ' the to-date back.
                   Frm.TextEdit11.Text = "01/04/2026"
                   Session.Press(Frm.TextEdit11, Keys.Enter)
                   Frm.TextEdit12.Text = "30/06/2026"
                   Session.Press(Frm.TextEdit12, Keys.Enter)
                   Frm.CheckEdit1.Checked = True
                   ' As Control gives this mixed array of check and text edits a single element
                   ' type that Session.Press accepts.
                   For Each Edit As Control In {Frm.CheckEdit1, Frm.CheckEdit2, Frm.CheckEdit3, Frm.TextEdit11}
                       Session.Press(Edit, Keys.Enter)
                   Next
                   Frm.SimpleButton1.PerformClick()
                   ' Checking CheckEdit1 is what the groups = 'True' filter expects of the saved
                   ' row.
                   Assert.Equal(New Date(2026, 6, 30), CDate(Session.Scalar("SELECT todate FROM budgetmast WHERE budgetname = 'First Quarter' AND groups = 'True' AND compid = @p0", GeneralSetting.MyCompanyID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub LedgerViewShowsTheEntriesAndRefusesFromAfterTo()
        Ui.Run(Sub()
                   ' Two ledgers are made and one journal of 500 is posted between them before the
                   ' view opens.
                   Open(Function(M) M.LedgerToolStripMenuItem, Sub() VoucherTests.Post("Journal", 501, New Date(2026, 4, 10), VoucherTests.Ledger("Viewed Debtor", "Sundry Debtors"), VoucherTests.Ledger("Viewed Sales", "Sales Account"), 500))
                   Dim Frm = Session.Forms.LedgerView
                   ' The from date is set after the to date, so Enter on the from date must be
                   ' refused.
                   Frm.DateEdit1.DateTime = New Date(2026, 9, 1)
                   Frm.DateEdit2.DateTime = New Date(2026, 8, 1)
                   Session.Press(Frm.DateEdit1, Keys.Enter)
                   Assert.Contains("Please Select Proper FROM - TO Date..!!", Ui.Shown)
                   ' The company's year bounds make a valid range covering the posted entry.
                   Frm.DateEdit1.DateTime = CompSetModule.CSFromDate
                   Frm.DateEdit2.DateTime = CompSetModule.CSToDate
                   Session.Press(Frm.DateEdit2, Keys.Enter)
                   VoucherTests.PickLedger(Frm.TextEdit1, "Viewed Debtor")
                   ' Appending an empty string lets empty cells reach Val as text, which gives 0,
                   ' so only a row debiting 500 passes.
                   Assert.Contains(Frm.TransDataDataGridView.Rows.Cast(Of DataGridViewRow), Function(R) Val(R.Cells("DebitCol").Value & "") = 500)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountListShowsOpeningAndClosingBalances()
        Ui.Run(Sub()
                   ' The debtor opens with 100 and the journal of 50 is posted against it before
                   ' the list opens.
                   Open(Function(M) M.AccountListsToolStripMenuItem, Sub() VoucherTests.Post("Journal", 502, New Date(2026, 4, 11), VoucherTests.Ledger("Listed Debtor", "Sundry Debtors", 100), VoucherTests.Ledger("Listed Sales", "Sales Account"), 50))
                   Dim Grid = Session.Forms.LedgersList.DGVLedgersList
                   Dim Row = Grid.Rows(Picks.RowOf(Grid, "LedgerNameCol", "Listed Debtor"))
                   ' Balances are shown as two-decimal text followed by the side.
                   Assert.Equal("100.00 Dr", Row.Cells("OpBalanceCol").Value)
                   ' The closing balance is 100 opening plus 50 debited, shown as 150.00 Dr.
                   Assert.Equal("150.00 Dr", Row.Cells("ClosingBalanceCol").Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub LedgerMonthlyBreakUpTotalsTheMonthsSales()
        Ui.Run(Sub()
                   ' This date literal is month first, placing the 1200 bill in May, the row the
                   ' assertion reads.
                   Open(Function(M) M.LedgerMonthlyBreakUpToolStripMenuItem, Sub() Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customername, creditcash, billamount, compid, year) VALUES (1, '05/15/2026', 'Monthly Customer', 'Credit Bill', 1200, @p0, @p1)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear))
                   Dim Frm = Session.Forms.LedgerMonthlyBrkUp
                   Session.Press(Frm.DataGridView1, Keys.Enter)
                   Frm.RadioGroup2.SelectedIndex = 0
                   Frm.SimpleButton1.PerformClick()
                   ' The amount is compared as text with its thousands separator, so 1200 must
                   ' read 1,200.00.
                   Assert.Equal("1,200.00", Frm.DataGridView1.Item("AmountCol", Picks.RowOf(Frm.DataGridView1, "MonthCol", "May")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub AllLedgerPrintPrintsTheLedgersWithEntries()
        Ui.Run(Sub()
                   Open(Function(M) M.AllLedgerPrintToolStripMenuItem, Sub() VoucherTests.Post("Journal", 503, New Date(2026, 4, 12), VoucherTests.Ledger("Printed Debtor", "Sundry Debtors"), VoucherTests.Ledger("Printed Sales", "Sales Account"), 75))
                   Dim Frm = Session.Forms.AllLedgerPrint
                   Frm.SimpleButton1.PerformClick()
                   ' The printed text must contain the name of the ledger that has an entry.
                   Assert.Contains("Printed Debtor", Frm.TextBox1.Text)
               End Sub)
    End Sub

    ''' <summary>Works a form that Main shows with ShowDialog: Steps run once it is up, then it is closed.</summary>
    Friend Shared Sub OnDialog(Of T As Form)(ByVal Open As Action, ByVal Steps As Action(Of T))
        ' Open blocks for as long as the modal form is up, so the steps must run from the timer's
        ' Tick, which fires inside the dialog's own message loop.
        Dim Failure As Exception = Nothing
        Dim Driver As New Timer With {.Interval = 50}
        AddHandler Driver.Tick, Sub()
                                    ' Every 50 ms the timer looks for a visible open form of type
                                    ' T; until one appears the tick does nothing.
                                    Dim Dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible)
                                    If Dialog Is Nothing Then Exit Sub
                                    ' Stopping before Steps keeps later ticks from running the
                                    ' steps a second time while they still run.
                                    Driver.Stop()
                                    Try
                                        Steps(Dialog)
                                    Catch ex As Exception
                                        ' The exception is kept rather than thrown from the Tick
                                        ' handler, so the dialog is still closed and Open can
                                        ' return.
                                        Failure = ex
                                    End Try
                                    ' Closing the dialog ends its modal loop and lets Open return.
                                    Dialog.Close()
                                End Sub
        Driver.Start()
        Open()
        ' Stops the timer even when no form of type T ever showed; Steps then never ran and no
        ' failure is raised here.
        Driver.Stop()
        ' The kept exception is rethrown with its message and the original as inner exception, so
        ' the test fails on the test's own thread of calls.
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Ledger master: a new ledger under Sundry Debtors with its opening (a negative one refused), then
    ''' recalled by name and its opening changed, then recalled and deleted, refused first under an edited name (the dialog opened again from
    ''' Main each time: after a save the rebuilt form's name list shows empty rows under Mono).
    ''' </summary>
    <Fact>
    Public Sub LedgerMasterCreatesEditsAndDeletesALedgerAndRefusesANegativeOpening()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Forms.Main.Show()
                   ' Opening types an amount, presses Enter through the amount, side and a check
                   ' box, then saves.
                   Dim Opening = Sub(Frm As LedgerMast, Amount As String)
                                     Frm.TextEdit2.Text = Amount
                                     Session.Press(Frm.TextEdit2, Keys.Enter)
                                     Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                     Session.Press(Frm.CheckEdit1, Keys.Enter)
                                     Frm.SimpleButton1.PerformClick()
                                 End Sub
                   ' Recall types the ledger name into the name field and presses Enter, which
                   ' loads a saved ledger of that name or starts a new one.
                   Dim Recall = Sub(Frm As LedgerMast)
                                    Frm.TextEdit30.Text = "Master Debtor"
                                    Session.Press(Frm.TextEdit30, Keys.Enter)
                                End Sub
                   ' Stored appends the three-table join to a select column, so one query reads a
                   ' value from the ledger, its year row or its group.
                   Dim Stored = Function(Sql As String) Session.Scalar(Sql & " FROM ledgermast INNER JOIN ledgermastyear ON ledgermast.ledgerid = ledgermastyear.ledgerid INNER JOIN grpmast ON grpmast.groupid = ledgermast.groupid WHERE ledgername = 'Master Debtor'")
                   ' jouToolStripMenuItem opens the ledger master modally, so every round goes
                   ' through OnDialog.
                   OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Recall(Frm)
                                               Picks.Pick(Frm.ComboBoxEdit3, "Sundry Debtors")
                                               Frm.ComboBoxEdit3.ClosePopup()
                                               Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                               ' A negative opening is refused on Enter, with the
                                               ' ledger's name in the message.
                                               Frm.TextEdit2.Text = "-1"
                                               Session.Press(Frm.TextEdit2, Keys.Enter)
                                               Assert.Contains("Please Type OPENING BALANCE AMOUNT for Master Debtor..!!", Ui.Shown)
                                               Opening(Frm, "250")
                                           End Sub)
                   Assert.Equal(250D, CDec(Stored("SELECT opbalance")))
                   Assert.Equal("Sundry Debtors", Stored("SELECT subgroup"))
                   OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Recall(Frm)
                                               ' Recalled, the opening shows the saved 250 with two
                                               ' decimals.
                                               Assert.Equal("250.00", Frm.TextEdit2.Text)
                                               Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                               Opening(Frm, "300")
                                           End Sub)
                   Assert.Equal(300D, CDec(Stored("SELECT opbalance")))
                   OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Recall(Frm)
                                               ' The name is changed to one not saved, so the
                                               ' delete that follows must be refused.
                                               Frm.TextEdit30.Text = "Master Debtors"
                                               Frm.ToolStripButton2.PerformClick()
                                               Assert.Contains("This Entry cannot be Deleted..!!", Ui.Shown)
                                               ' Recalling the real name again lets the second
                                               ' delete go through.
                                               Recall(Frm)
                                               Frm.ToolStripButton2.PerformClick()
                                               Assert.Contains("Successfully Deleted..!!", Ui.Shown)
                                           End Sub)
                   ' No ledgermast row of that name remains.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername = 'Master Debtor'")))
               End Sub)
    End Sub

    ''' <summary>Ledger master: a debtor whose party row the database refuses (due days beyond the column) is not saved in part, and success is not shown.</summary>
    <Fact>
    Public Sub LedgerMasterSavesNoPartOfADebtorWhosePartyRowIsRefused()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Forms.Main.Show()
                   OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Frm.TextEdit30.Text = "Far Due Debtor"
                                               Session.Press(Frm.TextEdit30, Keys.Enter)
                                               Picks.Pick(Frm.ComboBoxEdit3, "Sundry Debtors")
                                               Frm.ComboBoxEdit3.ClosePopup()
                                               Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                               ' The value put in TextEdit38 is the one the
                                               ' database refuses when the party row is written.
                                               Frm.TextEdit38.Text = "40000"
                                               Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                               Session.Press(Frm.CheckEdit1, Keys.Enter)
                                               Frm.SimpleButton1.PerformClick()
                                           End Sub)
                   Assert.DoesNotContain("Saved Successfully..!!", Ui.Shown)
                   ' A zero count shows the ledger row was not kept once its party row failed.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername = 'Far Due Debtor'")))
               End Sub)
    End Sub

    ''' <summary>Ledger master: a debtor recalled and saved under a new name with the rename option keeps its one party row, under the new name.</summary>
    <Fact>
    Public Sub LedgerMasterRenamesADebtorAndItsPartyRowWithoutAddingAnother()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Forms.Main.Show()
                   For Each Name In {"Old Debtor", "New Debtor"}
                       OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                               Sub(Frm)
                                                   Frm.TextEdit30.Text = "Old Debtor"
                                                   Session.Press(Frm.TextEdit30, Keys.Enter)
                                                   ' First pass makes the debtor under Sundry Debtors;
                                                   ' second pass recalls it and, with CheckEdit2
                                                   ' checked, saves it under the new name.
                                                   If Name = "Old Debtor" Then
                                                       Picks.Pick(Frm.ComboBoxEdit3, "Sundry Debtors")
                                                       Frm.ComboBoxEdit3.ClosePopup()
                                                   Else
                                                       Frm.CheckEdit2.Checked = True
                                                       Frm.TextEdit30.Text = Name
                                                   End If
                                                   Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                                   Frm.TextEdit2.Text = "250"
                                                   Session.Press(Frm.TextEdit2, Keys.Enter)
                                                   Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                                                   Frm.SimpleButton1.PerformClick()
                                               End Sub)
                   Next
                   ' STRING_AGG joins every party row of the renamed ledger, so getting exactly
                   ' "New Debtor" means one row, renamed, and no second row added.
                   Assert.Equal("New Debtor", Session.Scalar("SELECT STRING_AGG(name, ',') FROM partymast WHERE ledgerid = (SELECT ledgerid FROM ledgermast WHERE ledgername = 'New Debtor')"))
               End Sub)
    End Sub

    ''' <summary>Ledger master: a ledger with no balance row for the year, taken from the name list or typed after one with an opening, shows 0.00 Dr, not that opening.</summary>
    <Fact>
    Public Sub LedgerMasterShowsNoOpeningOfTheLedgerBeforeForALedgerWithoutAYearRow()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Forms.Main.Show()
                   For Each Name In {"Opening Debtor", "Yearless Debtor"}
                       OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                               Sub(Frm)
                                                   Frm.TextEdit30.Text = Name
                                                   Session.Press(Frm.TextEdit30, Keys.Enter)
                                                   Picks.Pick(Frm.ComboBoxEdit3, "Sundry Debtors")
                                                   Frm.ComboBoxEdit3.ClosePopup()
                                                   Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                                   Frm.TextEdit2.Text = "250"
                                                   Session.Press(Frm.TextEdit2, Keys.Enter)
                                                   ' Both ledgers are saved with 250 Cr, so a leaked
                                                   ' value would show as 250.00 Cr.
                                                   Frm.ComboBoxEdit4.Text = "Cr"
                                                   Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                                   Session.Press(Frm.CheckEdit1, Keys.Enter)
                                                   Frm.SimpleButton1.PerformClick()
                                               End Sub)
                   Next
                   ' Removing the second ledger's year row leaves it with no opening for the year.
                   Session.Scalar("DELETE FROM ledgermastyear WHERE ledgerid = (SELECT ledgerid FROM ledgermast WHERE ledgername = 'Yearless Debtor')")
                   OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               ' The same check runs twice: once with Enter on the
                                               ' name field, once with Enter on the query grid.
                                               ' DirectCast gives the array a common Control type.
                                               For Each Taken In {Frm.TextEdit30, DirectCast(Frm.DGVLedMastQuery, Control)}
                                                   Frm.TextEdit30.Text = "Opening Debtor"
                                                   Session.Press(Frm.TextEdit30, Keys.Enter)
                                                   ' The first ledger's saved opening is loaded first,
                                                   ' so its 250.00 Cr is on the form just before the
                                                   ' second ledger is taken.
                                                   Assert.Equal("250.00 Cr", Frm.TextEdit2.Text & " " & Frm.ComboBoxEdit4.Text)
                                                   Frm.TextEdit30.Text = "Yearless Debtor"
                                                   Session.Press(Taken, Keys.Enter)
                                                   ' The second ledger, with no year row, must show
                                                   ' 0.00 Dr rather than keep the earlier 250.00 Cr.
                                                   Assert.Equal("0.00 Dr", Frm.TextEdit2.Text & " " & Frm.ComboBoxEdit4.Text)
                                               Next
                                               Assert.Equal("0.00", Frm.TextEdit41.Text)
                                           End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSTCSCategoryMasterSavesANewCategoryTypedAfterEditingAnother()
        Ui.Run(Sub()
                   Session.Scalar("INSERT INTO tdscat (tdscat, sectioncode, paymentcode) VALUES ('Edited TDS Category', '194A', '94A')")
                   Open(Function(M) M.TCSCategoryMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.TDSTCSMast
                   ' The first pass edits a seeded category; the second types a new name on the
                   ' same open form without reopening it.
                   For Each Name In {"Edited TDS Category", "Fresh TDS Category"}
                       Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                       Frm.TextEdit1.Text = Name
                       Session.Press(Frm.TextEdit1, Keys.Enter)
                       Frm.TextEdit2.Text = "194H"
                       Session.Press(Frm.TextEdit2, Keys.Enter)
                       Frm.TextEdit3.Text = "94H"
                       Session.Press(Frm.TextEdit3, Keys.Enter)
                       Frm.SimpleButton1.PerformClick()
                   Next
                   ' Both names end up with 194H: the edit updated the old row and the new name
                   ' was inserted, not written over it.
                   Assert.Equal("194H", Session.Scalar("SELECT sectioncode FROM tdscat WHERE tdscat = 'Edited TDS Category'"))
                   Assert.Equal("194H", Session.Scalar("SELECT sectioncode FROM tdscat WHERE tdscat = 'Fresh TDS Category'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSTCSCategoryMasterSavesANewCategoryTypedAfterPickingAnother()
        Ui.Run(Sub()
                   Session.Scalar("INSERT INTO tdscat (tdscat, sectioncode, paymentcode) VALUES ('Picked TDS Category', '194A', '94A')")
                   Open(Function(M) M.TCSCategoryMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.TDSTCSMast
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.TextEdit1.Text = "Picked TDS Category"
                   ' Enter on the existing name loads it, and the new name is then typed over it.
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit1.Text = "Unpicked TDS Category"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "194I"
                   Session.Press(Frm.TextEdit2, Keys.Enter)
                   Frm.TextEdit3.Text = "94I"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   ' The save creates a row under the typed name with its own codes instead of
                   ' changing the one picked first.
                   Assert.Equal("194I", Session.Scalar("SELECT sectioncode FROM tdscat WHERE tdscat = 'Unpicked TDS Category'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExciseMasterRecallsADutyWithItsDecimalsAndDeletesIt()
        Ui.Run(Sub()
                   ' The duty is seeded with two decimals to test the recalled display.
                   Session.Scalar("INSERT INTO excisemast (exciseduty, tax, calcmethod, active) VALUES ('Decimal Excise Duty', 8.24, 'On Total', 'True')")
                   Open(Function(M) M.ExciseMasterToolStripMenuItem)
                   Dim Frm = Session.Forms.MastExcise
                   Frm.TextEdit1.Text = "Decimal Excise Duty"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   ' The recalled rate keeps its decimals, compared as 8.24 after conversion.
                   Assert.Equal(8.24D, CDec(Frm.TextEdit2.Text))
                   Frm.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM excisemast WHERE exciseduty = 'Decimal Excise Duty'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Ctrl+Home in Ledger Opening Entry's grid while it lists no ledger (a company without ledgers) moves
    ''' nowhere; under Mono it threw, which ended the program.
    ''' </summary>
    <Fact>
    Public Sub LedgerOpeningEntryWithoutLedgersTakesCtrlHome()
        Ui.Run(Sub()
                   Open(Function(M) M.LedgerOpeningEntryToolStripMenuItem)
                   Dim Frm = Session.Forms.LedgerOpenChange
                   ' Clearing the rows gives the grid the state of a company with no ledgers.
                   Frm.DataGridView1.Rows.Clear()
                   ' Keys.Control Or Keys.Home combines the modifier and key flags into one key
                   ' press.
                   Session.Press(Frm.DataGridView1, Keys.Control Or Keys.Home)
                   ' No current cell means the key press moved nowhere and raised nothing.
                   Assert.Null(Frm.DataGridView1.CurrentCell)
               End Sub)
    End Sub

    <Fact>
    Public Sub BudgetRefusesAnEmptyToDateAndLoadsASavedBudgetBackByItsName()
        Ui.Run(Sub()
                   Open(Function(M) M.CreateABudgetToolStripMenuItem)
                   Dim Frm = Session.Forms.BudgetMast
                   Frm.ComboBoxEdit1.Text = "Budget Second Quarter"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.TextEdit11.Text = "01/07/2026"
                   Session.Press(Frm.TextEdit11, Keys.Enter)
                   Frm.TextEdit12.Text = ""
                   ' An empty to-date is refused on Enter.
                   Session.Press(Frm.TextEdit12, Keys.Enter)
                   ' SubContractTests.Saw checks for the refusal text.
                   SubContractTests.Saw("Please Type TO DATE..!!")
                   Frm.TextEdit12.Text = "30/09/2026"
                   Session.Press(Frm.TextEdit12, Keys.Enter)
                   Frm.CheckEdit1.Checked = True
                   For Each Edit As Control In {Frm.CheckEdit1, Frm.CheckEdit2, Frm.CheckEdit3, Frm.TextEdit11}
                       Session.Press(Edit, Keys.Enter)
                   Next
                   Frm.SimpleButton1.PerformClick()
                   ' Clearing the grid ensures that any row seen after the name is entered was
                   ' reloaded from the saved budget.
                   Frm.DataGridView4.Rows.Clear()
                   Frm.ComboBoxEdit1.Text = "Budget Second Quarter"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   ' The reloaded first row carries the saved to-date.
                   Assert.Equal(New Date(2026, 9, 30), CDate(Frm.DataGridView4.Item("todatecol", 0).Value))
                   ' Making the to-date cell current brings up the to-date field, which must then
                   ' be visible for editing.
                   Frm.DataGridView4.CurrentCell = Frm.DataGridView4.Item("todatecol", 0)
                   Assert.True(Frm.TextEdit12.Visible)
               End Sub)
    End Sub
End Class

