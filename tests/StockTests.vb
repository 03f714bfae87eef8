' Exercises the stock side of the program through its own forms, each opened from Main's menu
' after Main signs in and runs a setup action that writes the rows a test needs. AddUnit and
' TransferData insert master rows directly. AddItem, AddUsage and AddTransfer instead drive
' ItemMaster, DailyUsage and GodownTransfer field by field, so those forms' own save logic writes
' the tables. Modal is used for forms opened with ShowDialog. It runs the steps inside the
' dialog's loop and rethrows their failure once the dialog has closed. Outcomes are checked by SQL
' through Session.Scalar, by grid cells and by the messages the forms show. The multi-unit tests
' check how loose inner units are carried into whole outer units.
Imports easyaccount

''' <summary>Stock items, godowns, units, stock reports, kits and production, each opened from Main.</summary>
Public Class StockTests

    ''' <summary>A unit as UnitMaster keeps it, for the items a test makes.</summary>
    Friend Shared Sub AddUnit(ByVal Unit As String)
        ' The insert is skipped when the unit already exists, so several tests and helpers can ask
        ' for the same unit. A single unit is stored with no decimals, with itself as its main
        ' unit, no inner unit and a count of 1.
        If Session.Scalar("SELECT COUNT(*) FROM unitmast WHERE unit=@p0", Unit) = 0 Then Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES (@p0, 0, @p0, '', 1, 'Single', 'True')", Unit)
    End Sub

    ''' <summary>An item with its opening stock, made through ItemMaster as a user makes it.</summary>
    Friend Shared Sub AddItem(ByVal Code As String, ByVal Name As String, ByVal Unit As String, ByVal OpStock As Decimal, Optional ByVal Rate As Decimal = 0)
        ' The item is entered through the form, so ItemMaster's own save writes the item and its
        ' yearly opening row. The single Rate value goes into both TextEdit3 and TextEdit4, and
        ' defaults to 0. The form is closed afterwards, so each call starts from a freshly shown
        ' form.
        Dim F = Session.Forms.ItemMaster
        F.Show()
        F.TextEdit1.Text = Code : F.TextEdit2.Text = Name : F.ComboBoxEdit1.Text = Unit : F.TextEdit7.Text = OpStock : F.TextEdit3.Text = Rate : F.TextEdit4.Text = Rate
        F.SimpleButton1.PerformClick()
        F.Close()
    End Sub

    ''' <summary>Signs in, makes the rows a test needs and shows Main, whose menu opens the jobs.</summary>
    Friend Shared Function Main(Optional ByVal Data As Action = Nothing) As Main
        ' Signing in comes first because setup rows use GeneralSetting.MyCompanyID and
        ' CompSetModule.CurAcYear, which the sign-in fills. Main is returned so that a caller can
        ' chain a menu click onto it.
        Session.SignIn()
        If Data IsNot Nothing Then Data()
        Session.Forms.Main.Show()
        Return Session.Forms.Main
    End Function

    ''' <summary>Runs the steps in a form that Open shows modally (ShowDialog), once it is up, then closes it.</summary>
    Friend Shared Sub Modal(ByVal Frm As Form, ByVal Open As Action, ByVal Steps As Action)
        ' ShowDialog inside Open does not return until the form closes, so the steps cannot simply
        ' follow it. They are queued from Shown and run inside the dialog's loop. Any failure
        ' there, assertions included, is caught rather than escaping through the message loop. The
        ' form is closed either way, so Open returns. The failure is then rethrown, keeping its
        ' message and the original exception inside it.
        Dim Failure As Exception = Nothing
        AddHandler Frm.Shown, Sub(s, e) Frm.BeginInvoke(Sub()
                                                           Try
                                                               Steps()
                                                           Catch ex As Exception
                                                               Failure = ex
                                                           End Try
                                                           Frm.Close()
                                                       End Sub)
        Open()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>A double click on a grid row, as the user picks an entry of a list.</summary>
    Friend Shared Sub DoubleClick(ByVal Grid As DataGridView, ByVal Row As Integer)
        ' OnCellDoubleClick is protected, so it is reached by reflection. The call uses column 0
        ' of the given row, which raises the grid's CellDoubleClick handlers as a user's double
        ' click would, with no mouse input.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(0, Row)})
    End Sub

    <Fact>
    Public Sub ItemMasterSavesRecallsEditsAndDeletesAnItemAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   ' The unit is written during Main's setup, before ItemMaster is opened, so
                   ' "Nos" already exists when the form lists its units.
                   Dim M = Main(Sub() AddUnit("Nos"))
                   Dim F = Session.Forms.ItemMaster
                   ' ItemMaster opens modally from this menu, so its steps go through Modal.
                   Modal(F, Sub() M.ItemMasterToolStripMenuItem.PerformClick(),
                         Sub()
                             ' Saving with every field empty must stop at the item-name check.
                             F.SimpleButton1.PerformClick()
                             Assert.Contains("Please Type ITEM NAME..!!", Ui.Shown)
                             F.TextEdit1.Text = "P1" : F.TextEdit2.Text = "Pump" : F.ComboBoxEdit1.Text = "Nos"
                             F.TextEdit3.Text = "400" : F.TextEdit4.Text = "500" : F.TextEdit6.Text = "5" : F.TextEdit7.Text = "12"
                             F.SimpleButton1.PerformClick()
                             ' The opening stock of 12, typed in TextEdit7, is kept per year in
                             ' itemmasteryear, joined to itemmaster on itemid and filtered by the
                             ' current year.
                             Assert.Equal(12D, CDec(Session.Scalar("SELECT itemmasteryear.opstock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemname='Pump' and itemmasteryear.year=@p0", CompSetModule.CurAcYear)))
                             ' The test sets no duty type, so the stored VAT is what the form
                             ' saves on its own.
                             Assert.Equal("VAT", Session.Scalar("SELECT dutytype FROM itemmaster WHERE itemname='Pump'"))
                             ' A double click on the item's row recalls it into the fields; the
                             ' 500 typed into TextEdit4 comes back.
                             DoubleClick(F.DataGridView1, RowOf(F.DataGridView1, "ItemNameCol", "Pump"))
                             Assert.Equal("500", F.TextEdit4.Text)
                             ' The item has no movements yet, so raising the opening from 12 to 15
                             ' and saving again must leave its current stock at 15.
                             F.TextEdit7.Text = "15"
                             F.SimpleButton1.PerformClick()
                             Assert.Equal(15D, CDec(Session.Scalar("SELECT curstock FROM itemmaster WHERE itemname='Pump'")))
                             ' The item is recalled again before SimpleButton2, so the deletion
                             ' acts on this item, and afterwards no row of that name may remain.
                             DoubleClick(F.DataGridView1, RowOf(F.DataGridView1, "ItemNameCol", "Pump"))
                             F.SimpleButton2.PerformClick()
                             Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM itemmaster WHERE itemname='Pump'")))
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub GodownMasterSavesEditsAndDeletesAGodownAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   ' GodownMast opens without ShowDialog, so the steps can follow the menu click
                   ' directly.
                   Main().NewGodownToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.GodownMast
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type GODOWN NAME..!!", Ui.Shown)
                   F.TextEdit1.Text = "Main Store" : F.TextEdit4.Text = "Chennai"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Chennai", Session.Scalar("SELECT place FROM godownmast WHERE godownname='Main Store'"))
                   ' The saved godown is recalled by a double click on its grid row. Its place is
                   ' changed from Chennai to Madurai and saved again, then recalled once more for
                   ' the deletion.
                   DoubleClick(F.DataGridView1, RowOf(F.DataGridView1, "GodownNameCol", "Main Store"))
                   F.TextEdit4.Text = "Madurai"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Madurai", Session.Scalar("SELECT place FROM godownmast WHERE godownname='Main Store'"))
                   DoubleClick(F.DataGridView1, RowOf(F.DataGridView1, "GodownNameCol", "Main Store"))
                   F.SimpleButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM godownmast WHERE godownname='Main Store'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemOpeningChangeMovesOpeningAndCurrentStockAndRefusesANegativeStock()
        Ui.Run(Sub()
                   ' AddItem gives Rice an opening of 5, so the later 8 is a real change to both
                   ' stored values.
                   Main(Sub()
                            AddUnit("Kg")
                            AddItem("R1", "Rice", "Kg", 5)
                        End Sub).ItemOpeningChangeToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.ItemOpChange
                   Dim Row = RowOf(F.DataGridView1, "ItemNameCol", "Rice")
                   ' A negative opening typed into the grid cell is refused with a message naming
                   ' the item.
                   F.DataGridView1.Item("OpStockCol", Row).Value = "-1"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type OPENING STOCK for Rice..!!", Ui.Shown)
                   ' Saving 8 must move the yearly opening in itemmasteryear and the current stock
                   ' in itemmaster alike, from 5 to 8.
                   F.DataGridView1.Item("OpStockCol", Row).Value = "8"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT opstock FROM itemmasteryear INNER JOIN itemmaster ON itemmaster.itemid=itemmasteryear.itemid WHERE itemname='Rice'")))
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT curstock FROM itemmaster WHERE itemname='Rice'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialSearchFindsThePurchaseLineOfASerialAndRefusesAnEmptyOne()
        Ui.Run(Sub()
                   Main(Sub()
                            ' The purchase bill is written directly. The detail row finds its
                            ' purbillid through the bill number B-7, so the line joins that bill,
                            ' and its description carries the serial SN-4711. The date string is
                            ' month first.
                            Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, suppliername, purbillno, subtotal, billamount, compid, year) VALUES (1, '04/10/2026', 'Acme', 'B-7', 0, 0, @p0, @p1)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                            Session.Scalar("INSERT INTO purbilldetail (purbillid, itemcode, itemname, qty, description) SELECT purbillid, 'P1', 'Pump', 1, 'SN-4711' FROM purbillmain WHERE purbillno='B-7'")
                        End Sub).SerialSearchToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SerialSearch
                   ' Searching with no serial typed must be refused before any query runs.
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SERIAL NUMBER..!!", Ui.Shown)
                   ' Only part of the serial is typed, so the single row found shows that the
                   ' search matches within the stored description and reports the bill's supplier.
                   F.TextEdit1.Text = "4711"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(1, F.DataGridView1.RowCount)
                   Assert.Equal("Acme", F.DataGridView1.Item("PartyCol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProductionEntrySavesTheDaysOutputOfAJobCardLotWhichTheProductionReportTotals()
        Ui.Run(Sub()
                   ' The setup makes the party, then AddJobCard makes job card PR-3 with lot L3,
                   ' which the production entry refers to.
                   Dim M = Main(Sub() SubContractTests.Data("Mill Buyer", "Job Work"))
                   SubContractTests.AddJobCard(M, "Mill Buyer", "PR-3", "L3")
                   M.ProductionEntryToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.DailyPro
                   ' The quantity is given as 0 before 3, so the refusal message and then the save
                   ' message both appear. Both are asserted after the save.
                   Entry.Fill(F, F.GroupControl3, "TextEdit1=PR-3", "TextEdit2=L3", "TextEdit3=0", "TextEdit3=3", "TextEdit1=")
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type Cloth PRODUCTION QUANTITY..!", Ui.Shown)
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   Assert.Equal(3D, CDec(Session.Scalar("SELECT proqty FROM dailypro WHERE lot='L3' and partyrefno='PR-3'")))
                   ' ToolStripMenuItem101 opens RptPro, whose default search must total the 3 just
                   ' saved for lot L3.
                   M.ToolStripMenuItem101.PerformClick()
                   Dim P = Session.Forms.RptPro
                   P.SimpleButton1.PerformClick()
                   Assert.Equal(3D, CDec(P.DataGridView1.Item("QtyCol", RowOf(P.DataGridView1, "LotCol", "L3")).Value))
                   Dim D = Session.Forms.DailyPro
                   ' Enter on the date recalls that day's saved production into DailyPro's grid,
                   ' and ToolStripButton3 then deletes it.
                   Session.Press(D.DateEdit1, Keys.Enter)
                   Assert.Equal("L3", D.DataGridView1.Item("lotcol", 0).Value)
                   D.ToolStripButton3.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM dailypro WHERE lot='L3'")))
               End Sub)
    End Sub

    ''' <summary>The day's usage of an item at the Boiler cost centre, entered through DailyUsage as a user enters it.</summary>
    Private Shared Sub AddUsage(ByVal M As Main, ByVal Item As String, ParamArray Values() As String)
        ' The Boiler cost centre is created only when the company lacks it, so repeated calls
        ' reuse one row.
        If Session.Scalar("SELECT COUNT(*) FROM costcentmast WHERE costcentre='Boiler' and compid=@p0", GeneralSetting.MyCompanyID) = 0 Then Session.Scalar("INSERT INTO costcentmast (costcentre, compid) VALUES ('Boiler', @p0)", GeneralSetting.MyCompanyID)
        M.ToolStripMenuItem112.PerformClick()
        Dim F = Session.Forms.DailyUsage
        ' The field list is the item name, the caller's values, the Boiler cost centre and then an
        ' empty item name. For example, AddUsage(M, "Wire", "TextEdit3=7") fills TextEdit2=Wire,
        ' TextEdit3=7, TextEdit4=Boiler, TextEdit2= in that order.
        Entry.Fill(F, F.GroupControl3, {"TextEdit2=" & Item}.Concat(Values).Concat({"TextEdit4=Boiler", "TextEdit2="}).ToArray())
        F.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub DailyUsageSavesTheDaysUsageWhichTheUsageReportTotalsAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Ltr")
                                    AddItem("O1", "Lube Oil", "Ltr", 30)
                                End Sub)
                   ' A usage of 0 comes first and must be refused; the 4 that follows is saved.
                   AddUsage(M, "Lube Oil", "TextEdit3=0", "TextEdit3=4")
                   SubContractTests.Saw("Please Type Lube Oil USAGE QUANTITY..!")
                   SubContractTests.Saw("Saved Successfully..!!")
                   Assert.Equal(4D, CDec(Session.Scalar("SELECT qty FROM dailyusage WHERE itemname='Lube Oil' and costcentre='Boiler'")))
                   ' The usage report's default search must list Lube Oil with the 4 saved.
                   M.DailyUsageReportToolStripMenuItem.PerformClick()
                   Dim U = Session.Forms.RptUsage
                   U.SimpleButton1.PerformClick()
                   Assert.Equal(4D, CDec(U.DataGridView1.Item("QtyCol", RowOf(U.DataGridView1, "ItemNameCol", "Lube Oil")).Value))
                   Dim F = Session.Forms.DailyUsage
                   ' Enter on the date recalls the day's usage, and ToolStripButton5 then deletes
                   ' it.
                   Session.Press(F.DateEdit1, Keys.Enter)
                   RowOf(F.DataGridView1, "itemnamecol", "Lube Oil")
                   F.ToolStripButton5.PerformClick()
                   SubContractTests.Saw("DELETED Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM dailyusage WHERE itemname='Lube Oil'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SingleItemStockLedgerShowsTheOpeningAndTheDaysUsageOfTheItem()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Mtr")
                                    AddItem("W1", "Wire", "Mtr", 50)
                                End Sub)
                   ' Wire has an opening of 50, and 7 of it is used at Boiler.
                   AddUsage(M, "Wire", "TextEdit3=7")
                   M.ToolStripMenuItem42.PerformClick()
                   Dim F = Session.Forms.StockLedgerSingle
                   F.TextEdit1.Text = "Wire"
                   ' Enter on the item name picks Wire, and SimpleButton2 shows its ledger. Row 0
                   ' is the opening 50 as inward, and the usage row carries 7 out, leaving 50 − 7
                   ' = 43. Both values are compared as text with no decimals.
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.SimpleButton2.PerformClick()
                   Assert.Equal("50", F.DataGridView1.Item("inqtycol", 0).Value)
                   Dim Row = RowOf(F.DataGridView1, "outqtycol", "7")
                   Assert.Equal("43", F.DataGridView1.Item("balqtycol", Row).Value)
               End Sub)
    End Sub

    ''' <summary>A job card of the item is listed in its ledger as inward, with its customer.</summary>
    <Fact>
    Public Sub SingleItemStockLedgerListsTheItemsJobCardAsInward()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Card Pcs")
                                    AddItem("J5", "Gear Box", "Card Pcs", 10)
                                    ' The job card takes the item's code, name and itemid from
                                    ' itemmaster, so it belongs to this item. It is dated one day
                                    ' after the year's start, with a quantity of 4.
                                    Session.Scalar("INSERT INTO jobcardmain (jobcardno, orderdate, customername, compid, year, itemcode, itemname, qty, qtyunit, mainunit, innerunit, unittype, unitnos, decimal, itemid) SELECT 41, @p0, 'Card Customer', compid, @p1, itemcode, itemname, 4, 'Card Pcs', 'Card Pcs', '', 'Single', 1, 0, itemid FROM itemmaster WHERE itemname='Gear Box'", CompSetModule.CSFromDate.AddDays(1), CompSetModule.CurAcYear)
                                End Sub)
                   M.ToolStripMenuItem42.PerformClick()
                   Dim F = Session.Forms.StockLedgerSingle
                   F.TextEdit1.Text = "Gear Box"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.SimpleButton2.PerformClick()
                   ' The job card appears as a "JobCard Inward" row under its customer. The
                   ' running balance is the opening 10 plus the card's 4, which gives 14.
                   Dim Row = RowOf(F.DataGridView1, "billtypecol", "JobCard Inward")
                   Assert.Equal("Card Customer", F.DataGridView1.Item("partynamecol", Row).Value)
                   Assert.Equal("14", F.DataGridView1.Item("balqtycol", Row).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProductionAndUsageReportsTotalTheEntriesBetweenTheDatesAndRefuseCrossedDates()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    Dim Comp = GeneralSetting.MyCompanyID, Yr = CompSetModule.CurAcYear
                                    ' Lot L9 is produced twice, 3 on the 10th and 4 on the 20th of
                                    ' the month, and 2.5 of Rice is used on the 12th. The date
                                    ' strings are month first.
                                    Session.Scalar("INSERT INTO dailypro (date, slno, partyrefno, lot, itemcode, itemname, proqty, prounit, compid, year) VALUES ('03/10/2027', 1, 'PR-9', 'L9', 'P1', 'Pump', 3, 'Nos', @p0, @p1)", Comp, Yr)
                                    Session.Scalar("INSERT INTO dailypro (date, slno, partyrefno, lot, itemcode, itemname, proqty, prounit, compid, year) VALUES ('03/20/2027', 1, 'PR-9', 'L9', 'P1', 'Pump', 4, 'Nos', @p0, @p1)", Comp, Yr)
                                    Session.Scalar("INSERT INTO dailyusage (date, slno, itemcode, itemname, qty, qtyunit, costcentre, compid, year) VALUES ('03/12/2027', 1, 'R1', 'Rice', 2.5, 'Kg', 'Boiler', @p0, @p1)", Comp, Yr)
                                End Sub)
                   M.ToolStripMenuItem101.PerformClick()
                   Dim P = Session.Forms.RptPro
                   ' A From date one day after the To date must be refused before any search.
                   P.DateEdit1.DateTime = New Date(2027, 3, 16) : P.DateEdit2.DateTime = New Date(2027, 3, 15)
                   P.SimpleButton1.PerformClick()
                   Assert.Contains("FROM DATE is after TO DATE..!!", Ui.Shown)
                   ' From the 1st to the 15th takes only the 10th's entry: one row, totalled as 3
                   ' with three decimals. The usage report over the same days shows 2.5 as 2.500.
                   P.DateEdit1.DateTime = New Date(2027, 3, 1)
                   P.SimpleButton1.PerformClick()
                   Assert.Equal(1, P.DataGridView1.RowCount)
                   Assert.Equal("Total : 3.000", P.LabelControl3.Text)
                   M.DailyUsageReportToolStripMenuItem.PerformClick()
                   Dim U = Session.Forms.RptUsage
                   U.DateEdit1.DateTime = New Date(2027, 3, 1) : U.DateEdit2.DateTime = New Date(2027, 3, 15)
                   U.SimpleButton1.PerformClick()
                   Assert.Equal("Total : 2.500", U.LabelControl3.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnitMasterSavesASingleUnitRefusesBadDecimalsAndDeletesIt()
        Ui.Run(Sub()
                   ' ToolStripMenuItem4 opens UnitMaster. The steps walk its fields with Enter, as
                   ' a user does.
                   Main().ToolStripMenuItem4.PerformClick()
                   Dim F = Session.Forms.UnitMaster
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.TextEdit4.Text = "Carton"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   ' A non-numeric decimal count is refused on Enter; 2 is then accepted and
                   ' stored with the unit.
                   F.TextEdit6.Text = "x"
                   Session.Press(F.TextEdit6, Keys.Enter)
                   Assert.Contains("Please Type NO OF DECIMAL PLACES..!!", Ui.Shown)
                   F.TextEdit6.Text = "2"
                   Session.Press(F.TextEdit6, Keys.Enter)
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(2, CInt(Session.Scalar("SELECT decimal FROM unitmast WHERE unit='Carton'")))
                   ' The unit is named again in TextEdit4 before ToolStripButton2 deletes it, and
                   ' no Carton row may remain.
                   F.TextEdit4.Text = "Carton"
                   F.ToolStripButton2.PerformClick()
                   Assert.Contains("Successfully Deleted..!!", Ui.Shown)
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM unitmast WHERE unit='Carton'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub UnitMasterRecallsACompoundUnitWithItsDecimals()
        Ui.Run(Sub()
                   Main(Sub()
                            AddUnit("Crate")
                            AddUnit("Bottle")
                            ' The compound unit is stored with 4 decimals, a main unit Crate, an
                            ' inner unit Bottle and 24 to the crate. Its name joins those three
                            ' parts.
                            Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Crate (24 Bottle)', 4, 'Crate', 'Bottle', 24, 'Multiple', 'True')")
                        End Sub).ToolStripMenuItem4.PerformClick()
                   Dim F = Session.Forms.UnitMaster
                   ' The test enters Multiple, Crate, 24 and Bottle. The 4 that appears in
                   ' TextEdit6 shows that the form found the stored unit from those parts.
                   F.ComboBoxEdit1.Text = "Multiple"
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.TextEdit1.Text = "Crate"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit2.Text = "24"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.TextEdit3.Text = "Bottle"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   Assert.Equal(4, CInt(F.TextEdit6.Text))
               End Sub)
    End Sub

    ''' <summary>6 valves moved from East Store to West Store through GodownTransfer as a user moves them (first naming East Store twice); with Finish False the user goes to the remarks without closing the item list.</summary>
    Private Shared Sub AddTransfer(ByVal M As Main, ByVal Remarks As String, Optional ByVal Finish As Boolean = True)
        ' Only "East" is typed for the source, and the destination is first given as "East" as
        ' well, which must be refused, and then "West".
        M.GodownStockTransferToolStripMenuItem.PerformClick()
        Dim F = Session.Forms.GodownTransfer
        F.TextEdit1.Text = "East"
        Session.Press(F.TextEdit1, Keys.Enter)
        F.TextEdit8.Text = "East"
        Session.Press(F.TextEdit8, Keys.Enter)
        F.TextEdit8.Text = "West"
        Session.Press(F.TextEdit8, Keys.Enter)
        ' Enter on TextEdit11 moves into the item entry, where 6 of Valve are entered.
        Session.Press(F.TextEdit11, Keys.Enter)
        F.TextEdit12.Text = "Valve"
        Session.Press(F.TextEdit12, Keys.Enter)
        F.TextEdit13.Text = "6"
        Session.Press(F.TextEdit13, Keys.Enter)
        ' With Finish, Enter is pressed again and a blank item name is given, which ends the item
        ' list; without it, the remarks are reached with the list still open.
        If Finish Then
            Session.Press(F.TextEdit11, Keys.Enter)
            F.TextEdit12.Text = ""
            Session.Press(F.TextEdit12, Keys.Enter)
        End If
        F.TextEdit9.Text = Remarks
        Session.Press(F.TextEdit9, Keys.Enter)
        F.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>The valve with its opening stock and the two godowns a transfer moves it between.</summary>
    Private Shared Sub TransferData()
        ' Valve starts with 20 in stock. Each godown is inserted only when the company lacks it,
        ' so both transfer tests can use this setup.
        AddUnit("Pcs")
        AddItem("V1", "Valve", "Pcs", 20)
        For Each Godown In {"East Store", "West Store"}
            If Session.Scalar("SELECT COUNT(*) FROM godownmast WHERE godownname=@p0 and compid=@p1", Godown, GeneralSetting.MyCompanyID) = 0 Then Session.Scalar("INSERT INTO godownmast (godownname, street, area, place, pincode, compid) VALUES (@p0, '', '', 'Chennai', '', @p1)", Godown, GeneralSetting.MyCompanyID)
        Next
    End Sub

    <Fact>
    Public Sub GodownTransferSavesRecallsAndDeletesTheItemsMovedBetweenTwoGodownsAndRefusesTheSameGodownTwice()
        Ui.Run(Sub()
                   ' TransferData is passed as Main's setup action. The single transfer also runs
                   ' the refusal of East as both source and destination.
                   AddTransfer(Main(AddressOf TransferData), "For site")
                   SubContractTests.Saw("Please Select DIFFERENT TO GODOWN NAME..!!")
                   SubContractTests.Saw("Saved Successfully..!!")
                   Assert.Equal("West Store", Session.Scalar("SELECT togodownname FROM gtransmain WHERE remarks='For site'"))
                   Assert.Equal(6D, CDec(Session.Scalar("SELECT gtranssub.qty FROM gtranssub INNER JOIN gtransmain ON gtransmain.transid=gtranssub.transid WHERE gtransmain.remarks='For site'")))
                   Dim F = Session.Forms.GodownTransfer
                   ' The transfer is recalled by its number, read from the saved row, and its grid
                   ' must list Valve before it is deleted.
                   F.TextEdit10.Text = CStr(Session.Scalar("SELECT transno FROM gtransmain WHERE remarks='For site'"))
                   Session.Press(F.TextEdit10, Keys.Enter)
                   Assert.Equal("Valve", F.DataGridView1.Item("itemnamecol", 0).Value)
                   F.ToolStripButton2.PerformClick()
                   SubContractTests.Saw("DELETED Successfully..!!")
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM gtransmain WHERE remarks='For site'")))
                   ' The blank row the grid keeps for the next item is not saved.
                   AddTransfer(Session.Forms.Main, "Left open", False)
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM gtranssub INNER JOIN gtransmain ON gtransmain.transid=gtranssub.transid WHERE gtransmain.remarks='Left open'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub GodownItemTrackingShowsTheItemsMovedIntoTheGodown()
        Ui.Run(Sub()
                   Dim M = Main(AddressOf TransferData)
                   AddTransfer(M, "For stock")
                   M.GodownItemStockTrackingToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.GodItemTracking
                   ' West Store held no Valve before the transfer, so the row that brings in 6
                   ' also leaves a balance of 6.
                   Picks.Pick(F.ComboBoxEdit1, "West Store")
                   F.TextEdit1.Text = "Valve"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Dim Row = RowOf(F.DataGridView1, "inqtycol", "6")
                   Assert.Equal("6", F.DataGridView1.Item("balqtycol", Row).Value)
               End Sub)
    End Sub


    <Fact>
    Public Sub StockLedgerShowsTheOpeningAndClosingStockOfEachItem()
        Ui.Run(Sub()
                   Main(Sub()
                            AddUnit("Box")
                            AddItem("L1", "Lamp", "Box", 15)
                        End Sub).ToolStripMenuItem87.PerformClick()
                   Dim F = Session.Forms.StockLedger
                   ' Index 0 is chosen in both option groups before SimpleButton2 shows the
                   ' ledger.
                   F.RadioGroup1.SelectedIndex = 0
                   F.RadioGroup2.SelectedIndex = 0
                   F.SimpleButton2.PerformClick()
                   Dim Row = RowOf(F.DataGridView1, "ItemNameCol", "Lamp")
                   ' Lamp has no movements, so its opening of 15 is also its closing stock, which
                   ' is read as text.
                   Assert.Equal(15D, CDec(F.DataGridView1.Item("OpStockCol", Row).Value))
                   Assert.Equal("15", F.DataGridView1.Item("CloseStkCol", Row).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub KitStoresItsComponentsAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Set")
                                    ' Gift Pack is the kit, with no stock; Soap Bar, with 40, is
                                    ' its component.
                                    AddItem("K1", "Gift Pack", "Set", 0)
                                    AddItem("C1", "Soap Bar", "Set", 40)
                                End Sub)
                   Dim F = Session.Forms.Kit
                   Modal(F, Sub() M.KitMasterToolStripMenuItem.PerformClick(),
                         Sub()
                             F.TextEdit2.Text = "K1"
                             Session.Press(F.TextEdit2, Keys.Enter)
                             F.TextEdit1.Text = "Gift"
                             Session.Press(F.TextEdit1, Keys.Enter)
                             ' The current cell is placed on row 0's item name, so the component
                             ' entered next fills that row.
                             F.DataGridView1.CurrentCell = F.DataGridView1.Item("itemnamecol", 0)
                             F.TextEdit6.Text = "Soap Bar"
                             Session.Press(F.TextEdit6, Keys.Enter)
                             ' A component quantity of 0 is refused; 2 at a rate of 10 is then
                             ' taken, which is stored as an amount of 2 × 10 = 20.
                             F.TextEdit7.Text = "0"
                             Session.Press(F.TextEdit7, Keys.Enter)
                             Assert.Contains("Please Type Soap Bar QUANTITY For this KIT..!", Ui.Shown)
                             F.TextEdit7.Text = "2"
                             Session.Press(F.TextEdit7, Keys.Enter)
                             F.TextEdit8.Text = "10"
                             Session.Press(F.TextEdit8, Keys.Enter)
                             ' A right click on a row's number opens the row menu there.
                             GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.DataGridView1, {New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))})
                             Assert.True(F.ContextMenuStrip1.Visible)
                             ' The menu is closed before the next row is selected, so it does not
                             ' stay open over the grid.
                             F.ContextMenuStrip1.Close()
                             ' A blank item name on row 1 ends the component list before the save.
                             F.DataGridView1.CurrentCell = F.DataGridView1.Item("itemnamecol", 1)
                             F.TextEdit6.Text = ""
                             Session.Press(F.TextEdit6, Keys.Enter)
                             F.TextEdit3.Text = "1"
                             F.SimpleButton1.PerformClick()
                             Assert.Equal(20D, CDec(Session.Scalar("SELECT amount FROM kitmaster WHERE kitname='Gift Pack' and itemname='Soap Bar'")))
                             ' Saving a kit also flags its item as a kit in itemmaster.
                             Assert.True(CBool(Session.Scalar("SELECT iskit FROM itemmaster WHERE itemname='Gift Pack'")))
                             ' Giving the kit's code and name again recalls its components, and
                             ' ToolStripButton2 then deletes all of the kit's rows.
                             F.TextEdit2.Text = "K1"
                             Session.Press(F.TextEdit2, Keys.Enter)
                             F.TextEdit1.Text = "Gift"
                             Session.Press(F.TextEdit1, Keys.Enter)
                             Assert.Equal("Soap Bar", F.DataGridView1.Item("itemnamecol", 0).Value)
                             F.ToolStripButton2.PerformClick()
                             Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM kitmaster WHERE kitname='Gift Pack'")))
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub KitProductionRecordsTheKitsMadeByTheWorkerAndRefusesANoughtQuantity()
        Ui.Run(Sub()
                   Main(Sub()
                            AddUnit("Tin")
                            ' Sweet Box is flagged as a kit directly, and Murugan is the worker
                            ' who makes it.
                            AddItem("K7", "Sweet Box", "Tin", 0)
                            Session.Scalar("UPDATE itemmaster SET iskit='True' WHERE itemname='Sweet Box'")
                            Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, salarytype, department, designation, grade, active, slno) VALUES (@p0, 'Murugan', 'W1', 'Cooli', 'Packing', 'Worker', 'B', 'True', 60)", GeneralSetting.MyCompanyID)
                        End Sub).ToolStripMenuItem30.PerformClick()
                   Dim F = Session.Forms.KitYield
                   ' The date and the Enter presses on ComboBoxEdit4 and TextEdit6 walk the header
                   ' fields. The partial "Muru" then picks Murugan.
                   F.DateEdit1.DateTime = New Date(2026, 11, 2)
                   Session.Press(F.DateEdit1, Keys.Enter)
                   Session.Press(F.ComboBoxEdit4, Keys.Enter)
                   Session.Press(F.ComboBoxEdit4, Keys.Enter)
                   Session.Press(F.TextEdit6, Keys.Enter)
                   F.TextEdit4.Text = "Muru"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit2.Text = "Sweet"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   ' A production of 0 is refused with a message naming the kit; 3 is then taken
                   ' and saved as Direct production.
                   F.TextEdit3.Text = "0"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   Assert.Contains("Please Type Sweet Box PRODUCTION QUANTITY..!", Ui.Shown)
                   F.TextEdit3.Text = "3"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   F.TextEdit4.Text = ""
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   Assert.Equal(3D, CDec(Session.Scalar("SELECT proqty FROM kitprosub WHERE itemname='Sweet Box' and empname='Murugan'")))
                   Assert.Equal("Direct", Session.Scalar("SELECT kitpromain.protype FROM kitpromain INNER JOIN kitprosub ON kitprosub.proid=kitpromain.proid WHERE kitprosub.itemname='Sweet Box'"))
                   ' The saved production shown again, then a day with none: that day's kits are stored apart.
                   For Each Day In {2, 3}
                       F.DateEdit1.DateTime = New Date(2026, 11, Day)
                       Session.Press(F.DateEdit1, Keys.Enter)
                       Session.Press(F.ComboBoxEdit4, Keys.Enter)
                       Session.Press(F.ComboBoxEdit4, Keys.Enter)
                       Session.Press(F.TextEdit6, Keys.Enter)
                   Next
                   ' The entry is made on the 3rd of the month, after the walk through the loop
                   ' above.
                   F.TextEdit4.Text = "Muru"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit2.Text = "Sweet"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.TextEdit3.Text = "2"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   F.TextEdit4.Text = ""
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   ' Each day must total its own kits, 3 on the 2nd and 2 on the 3rd, so the 3rd's
                   ' entry must not be added to the 2nd's. The date strings are month first.
                   For Each Made In {({"11/02/2026", 3D}), ({"11/03/2026", 2D})}
                       Assert.Equal(CDec(Made(1)), CDec(Session.Scalar("SELECT SUM(proqty) FROM kitprosub INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid WHERE kitpromain.date=@p0", Made(0))))
                   Next
               End Sub)
    End Sub

    ''' <summary>Kit production: a kit without a code picked from the name list keeps its own id, though its name, a percent sign in it, also matches a kit listed before it; so does the second of two workers of one name.</summary>
    <Fact>
    Public Sub KitProductionKeepsTheKitPickedFromTheNameList()
        Ui.Run(Sub()
                   Main(Sub()
                            AddUnit("Tin")
                            ' Both kits have no code. Read as a LIKE pattern, "Milk 3% Fat" also
                            ' matches "Milk 3 Low Fat".
                            For Each Name In {"Milk 3% Fat", "Milk 3 Low Fat"}
                                AddItem("", Name, "Tin", 0)
                            Next
                            ' No WHERE clause is used, so every item in itemmaster is flagged as a
                            ' kit.
                            Session.Scalar("UPDATE itemmaster SET iskit='True'")
                            For Each Code In {"W1", "W2"}
                                ' Two workers share the name Kathir and differ only by code.
                                Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, salarytype, department, designation, grade, active, slno) VALUES (@p0, 'Kathir', @p1, 'Cooli', 'Packing', 'Worker', 'B', 'True', 60)", GeneralSetting.MyCompanyID, Code)
                            Next
                        End Sub).ToolStripMenuItem30.PerformClick()
                   Dim F = Session.Forms.KitYield
                   F.DateEdit1.DateTime = New Date(2026, 11, 2)
                   Session.Press(F.DateEdit1, Keys.Enter)
                   Session.Press(F.ComboBoxEdit4, Keys.Enter)
                   Session.Press(F.ComboBoxEdit4, Keys.Enter)
                   Session.Press(F.TextEdit6, Keys.Enter)
                   F.TextEdit4.Text = "Kath"
                   ' The second Kathir is selected before Enter, and his empid is read first, so
                   ' the row entered must carry that id and not the first Kathir's.
                   F.DGVEmployee.CurrentCell = F.DGVEmployee.Item("EmpNameCol", 1)
                   Dim Second = CInt(F.DGVEmployee.Item("empidcol", 1).Value)
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Assert.Equal(Second, CInt(F.DataGridView1.Item("employeeidcol", 0).Value))
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit2.Text = "Milk"
                   ' Row 1 of the item list is selected before Enter. The assertion requires the
                   ' itemid of "Milk 3% Fat" itself, not that of any other row whose name the
                   ' search also matches.
                   F.ItemMasterQueryDataGridView.CurrentCell = F.ItemMasterQueryDataGridView.Item("itemnamecol1", 1)
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Assert.Equal(CInt(Session.Scalar("SELECT itemid FROM itemmaster WHERE itemname='Milk 3% Fat'")), CInt(F.DataGridView1.Item("itemidcol", 0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryKitProductionTakesItsPartsOutOfTheStockAnEntryScreenShows()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Lot")
                                    AddItem("K8", "Lamp Kit", "Lot", 0)
                                    AddItem("B8", "LED Bulb", "Lot", 50)
                                    ' The kitmaster row says that one Lamp Kit takes 2 Lot of LED
                                    ' Bulb. It is built by pairing the two itemmaster rows by
                                    ' name, with the kit's itemid as kitid.
                                    Session.Scalar("INSERT INTO kitmaster (kitid, kitname, kitcode, itemname, itemcode, qty, qtyunit, unittype, compid, itemid) SELECT k.itemid, k.itemname, k.itemcode, b.itemname, b.itemcode, 2, 'Lot', 'Single', b.compid, b.itemid FROM itemmaster k, itemmaster b WHERE k.itemname='Lamp Kit' AND b.itemname='LED Bulb'")
                                    For Each Made In {7, 5}
                                        ' OUTPUT INSERTED.proid returns the new production id,
                                        ' which links the kitprosub row of 7 and then of 5 kits to
                                        ' its own header.
                                        Dim ProID = Session.Scalar("INSERT INTO kitpromain (date, protype, compid, year) OUTPUT INSERTED.proid VALUES (@p0, 'Direct', @p1, @p2)", CompSetModule.CSFromDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                        Session.Scalar("INSERT INTO kitprosub (proid, itemname, itemid, proqty, compid, year) SELECT @p0, itemname, itemid, @p1, compid, @p2 FROM itemmaster WHERE itemname='Lamp Kit'", ProID, Made, CompSetModule.CurAcYear)
                                    Next
                                End Sub)
                   M.ToolStripMenuItem112.PerformClick()
                   Dim F = Session.Forms.DailyUsage
                   ' Filling the entry up to TextEdit3 with LED Bulb shows its stock: 50 − (7 + 5)
                   ' × 2 = 26.
                   Entry.Fill(F, F.TextEdit3, "TextEdit2=LED Bulb")
                   Assert.Contains("LED Bulb : 26 Lot", F.LabelControl29.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GodownItemTrackingListsTheMovementsByDateWithTheirRunningBalance()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    TransferData()
                                    AddItem("T7", "Tap", "Pcs", 0)
                                    For Each Move In {"20|West Store|East Store|2", "12|East Store|West Store|6"}
                                        Dim P = Move.Split("|"c)
                                        Dim ID = Session.Scalar("INSERT INTO gtransmain (date, transno, frgodownid, frgodownname, togodownid, togodownname, remarks, compid, year) OUTPUT INSERTED.TransID SELECT TOP 1 @p0, 0, f.godownid, f.godownname, t.godownid, t.godownname, '', f.compid, @p1 FROM godownmast f, godownmast t WHERE f.godownname=@p2 AND t.godownname=@p3",
                                                                New Date(2026, 5, CInt(P(0))), CompSetModule.CurAcYear, P(1), P(2))
                                        Session.Scalar("INSERT INTO gtranssub (transid, transno, itemcode, itemname, qty, qtyunit, itemid, mainunit, innerunit, unitnos, unittype, decplace, slno, compid, year) SELECT @p0, 0, itemcode, itemname, @p1, unit, itemid, mainunit, innerunit, unitnos, unittype, decimal, 0, compid, @p2 FROM itemmaster WHERE itemname='Tap'", ID, CDec(P(3)), CompSetModule.CurAcYear)
                                    Next
                                End Sub)
                   M.GodownItemStockTrackingToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.GodItemTracking
                   Picks.Pick(F.ComboBoxEdit1, "West Store")
                   F.TextEdit1.Text = "Tap"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Assert.Equal("12/05/2026", F.DataGridView1.Item("datecol", 1).Value)
                   Assert.Equal("4", F.DataGridView1.Item("balqtycol", 2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub StockLedgerTakesTheLooseBottlesOfACrateItemUsedInTheDayOffItsCrates()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    ' A Soda Crate holds 12 Soda Btl, with three decimal places.
                                    ' The opening 5.006 reads as 5 crates and 6 loose bottles.
                                    Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Soda Crate', 3, 'Soda Crate', 'Soda Btl', 12, 'Multiple', 'True')")
                                    AddItem("SC1", "Ledger Soda", "Soda Crate", 5.006D)
                                End Sub)
                   M.ToolStripMenuItem112.PerformClick()
                   ' The usage date, two days after the year's start, is set on the form before
                   ' AddUsage opens DailyUsage through the menu.
                   Session.Forms.DailyUsage.DateEdit1.DateTime = CompSetModule.CSFromDate.AddDays(2)
                   ' Thirty loose bottles are 2 crates of 12 with 6 over, so the ledger must show
                   ' the usage as 2.006, not as 0.030.
                   AddUsage(M, "Ledger Soda", "TextEdit3=30", "ComboBoxEdit1=Soda Btl")
                   M.ToolStripMenuItem87.PerformClick()
                   Dim F = Session.Forms.StockLedger
                   F.RadioGroup1.SelectedIndex = 0
                   F.RadioGroup2.SelectedIndex = 0
                   F.SimpleButton2.PerformClick()
                   Dim Row = RowOf(F.DataGridView1, "ItemNameCol", "Ledger Soda")
                   Assert.Equal(5.006D, CDec(F.DataGridView1.Item("OpStockCol", Row).Value))
                   Assert.Equal(2.006D, CDec(F.DataGridView1.Item("SalesQtyCol", Row).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryKitProductionTakesItsLooseBottlesOutOfThePacksAnEntryScreenShows()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    AddUnit("Kit Lot")
                                    ' A Kit Pack holds 6 Kit Btl, shown with one decimal place.
                                    ' Each Juice Kit takes 2 loose bottles.
                                    Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Kit Pack', 1, 'Kit Pack', 'Kit Btl', 6, 'Multiple', 'True')")
                                    AddItem("K9", "Juice Kit", "Kit Lot", 0)
                                    AddItem("J9", "Juice Bottle", "Kit Pack", 10)
                                    Session.Scalar("INSERT INTO kitmaster (kitid, kitname, kitcode, itemname, itemcode, qty, qtyunit, unittype, compid, itemid) SELECT k.itemid, k.itemname, k.itemcode, b.itemname, b.itemcode, 2, 'Kit Btl', 'Multiple', b.compid, b.itemid FROM itemmaster k, itemmaster b WHERE k.itemname='Juice Kit' AND b.itemname='Juice Bottle'")
                                    ' Kits of 2 and 3 are produced, 5 in all, which take 10
                                    ' bottles.
                                    For Each Made In {2, 3}
                                        Dim ProID = Session.Scalar("INSERT INTO kitpromain (date, protype, compid, year) OUTPUT INSERTED.proid VALUES (@p0, 'Direct', @p1, @p2)", CompSetModule.CSFromDate, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                                        Session.Scalar("INSERT INTO kitprosub (proid, itemname, itemid, proqty, compid, year) SELECT @p0, itemname, itemid, @p1, compid, @p2 FROM itemmaster WHERE itemname='Juice Kit'", ProID, Made, CompSetModule.CurAcYear)
                                    Next
                                End Sub)
                   M.ToolStripMenuItem112.PerformClick()
                   Dim F = Session.Forms.DailyUsage
                   F.DateEdit1.DateTime = CompSetModule.CSFromDate.AddDays(3)
                   Entry.Fill(F, F.TextEdit3, "TextEdit2=Juice Bottle")
                   ' The opening 10 packs hold 60 bottles. After 10 are taken, 50 remain, which is
                   ' 8 packs and 2 loose bottles, shown as 8.2.
                   Assert.Contains("Juice Bottle : 8.2 Kit Pack", F.LabelControl29.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEntryScreenShowsLooseBottlesUsedBeyondTheStockAsAShortfallOfBottles()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    ' A Tin Pack holds 6 Tins, and Paint Tin has no opening stock.
                                    Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Tin Pack', 1, 'Tin Pack', 'Tin', 6, 'Multiple', 'True')")
                                    AddItem("T9", "Paint Tin", "Tin Pack", 0)
                                End Sub)
                   M.ToolStripMenuItem112.PerformClick()
                   Dim F = Session.Forms.DailyUsage
                   F.DateEdit1.DateTime = CompSetModule.CSFromDate.AddDays(5)
                   ' Two loose Tins are used with none in stock. The shortfall of 0 packs and 2
                   ' tins is shown as -0.2.
                   AddUsage(M, "Paint Tin", "TextEdit3=2", "ComboBoxEdit1=Tin")
                   Entry.Fill(F, F.TextEdit3, "TextEdit2=Paint Tin")
                   Assert.Contains("Paint Tin : -0.2 Tin Pack", F.LabelControl29.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEntryScreenCarriesTheLooseSheetsOfSeveralEntriesIntoReamsWhenCompaniesMingleTheirStock()
        Ui.Run(Sub()
                   Dim M = Main(Sub()
                                    ' A Paper Ream holds 500 Sheets, with three decimal places.
                                    ' Each of the three productions of 1.4 is 1 ream and 400
                                    ' sheets.
                                    Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Paper Ream', 3, 'Paper Ream', 'Sheet', 500, 'Multiple', 'True')")
                                    AddItem("R5", "Copier Paper", "Paper Ream", 0)
                                    For Each Day In {1, 2, 3}
                                        Session.Scalar("INSERT INTO dailypro (date, itemcode, itemname, itemid, proqty, prounit, compid, year) SELECT @p0, itemcode, itemname, itemid, 1.4, 'Paper Ream', compid, @p1 FROM itemmaster WHERE itemname='Copier Paper'", CompSetModule.CSFromDate.AddDays(Day), CompSetModule.CurAcYear)
                                    Next
                                    ' CompSetModule.SqlUPSettings is called after each change to
                                    ' genoptions, here and in the Finally.
                                    Session.Scalar("UPDATE genoptions SET minglecompstock='True'")
                                    CompSetModule.SqlUPSettings()
                                End Sub)
                   ' The Finally turns mingled stock off again even if the check fails, so later
                   ' tests do not run with it on.
                   Try
                       M.ToolStripMenuItem112.PerformClick()
                       Dim F = Session.Forms.DailyUsage
                       F.DateEdit1.DateTime = CompSetModule.CSFromDate.AddDays(6)
                       ' Three productions give 3 reams and 1200 sheets. Those 1200 sheets carry
                       ' into 2 more reams with 200 over, so the entry screen shows 5.200.
                       Entry.Fill(F, F.TextEdit3, "TextEdit2=Copier Paper")
                       Assert.Contains("Copier Paper : 5.200 Paper Ream", F.LabelControl29.Text)
                   Finally
                       Session.Scalar("UPDATE genoptions SET minglecompstock='False'")
                       CompSetModule.SqlUPSettings()
                   End Try
               End Sub)
    End Sub
End Class
