Imports easyaccount

''' <summary>Stock items, godowns, units, stock reports, kits and production (issue 13).</summary>
Public Class StockTests

    ''' <summary>A unit as UnitMaster keeps it, for the items a test makes.</summary>
    Private Shared Sub AddUnit(ByVal Unit As String)
        Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES (@p0, 0, @p0, '', 1, 'Single', 'True')", Unit)
    End Sub

    ''' <summary>An item with its opening stock, made through ItemMaster as a user makes it.</summary>
    Private Shared Sub AddItem(ByVal Code As String, ByVal Name As String, ByVal Unit As String, ByVal OpStock As Decimal)
        Dim F = Session.Forms.ItemMaster
        F.Show()
        F.TextEdit1.Text = Code : F.TextEdit2.Text = Name : F.ComboBoxEdit1.Text = Unit : F.TextEdit7.Text = OpStock
        F.SimpleButton1.PerformClick()
        F.Close()
    End Sub

    <Fact>
    Public Sub ItemMasterSavesAnItemWithItsOpeningStockAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   Session.SignIn()
                   AddUnit("Nos")
                   Dim F = Session.Forms.ItemMaster
                   F.Show()
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type ITEM NAME..!!", Ui.Shown)
                   F.TextEdit1.Text = "P1" : F.TextEdit2.Text = "Pump" : F.ComboBoxEdit1.Text = "Nos" : F.TextEdit7.Text = "12"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(12D, CDec(Session.Scalar("SELECT itemmasteryear.opstock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemname='Pump' and itemmasteryear.year=@p0", CompSetModule.CurAcYear)))
                   Assert.Equal("Pump", F.DataGridView1.Item("ItemNameCol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub GodownMasterSavesAGodown()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim F = Session.Forms.GodownMast
                   F.Show()
                   F.TextEdit1.Text = "Main Store" : F.TextEdit4.Text = "Chennai"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Chennai", Session.Scalar("SELECT place FROM godownmast WHERE godownname='Main Store'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemOpeningChangeMovesOpeningAndCurrentStock()
        Ui.Run(Sub()
                   Session.SignIn()
                   AddUnit("Kg")
                   AddItem("R1", "Rice", "Kg", 5)
                   Dim F = Session.Forms.ItemOpChange
                   F.Show()
                   F.DataGridView1.Item("OpStockCol", 0).Value = "8"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT opstock FROM itemmasteryear INNER JOIN itemmaster ON itemmaster.itemid=itemmasteryear.itemid WHERE itemname='Rice'")))
                   Assert.Equal(8D, CDec(Session.Scalar("SELECT curstock FROM itemmaster WHERE itemname='Rice'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialSearchFindsThePurchaseLineOfASerialAndRefusesAnEmptyOne()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Scalar("INSERT INTO purbillmain (purbillrefno, purchasedate, suppliername, purbillno, compid, year) VALUES (1, '04/10/2026', 'Acme', 'B-7', @p0, @p1)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                   Session.Scalar("INSERT INTO purbilldetail (purbillid, itemcode, itemname, qty, description) SELECT purbillid, 'P1', 'Pump', 1, 'SN-4711' FROM purbillmain WHERE purbillno='B-7'")
                   Dim F = Session.Forms.SerialSearch
                   F.Show()
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SERIAL NUMBER..!!", Ui.Shown)
                   F.TextEdit1.Text = "4711"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(1, F.DataGridView1.RowCount)
                   Assert.Equal("Acme", F.DataGridView1.Item("PartyCol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProductionAndUsageReportsTotalTheEntriesBetweenTheDates()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim Comp = GeneralSetting.MyCompanyID, Yr = CompSetModule.CurAcYear
                   Session.Scalar("INSERT INTO dailypro (date, slno, itemcode, itemname, proqty, prounit, compid, year) VALUES ('04/10/2026', 1, 'P1', 'Pump', 3, 'Nos', @p0, @p1)", Comp, Yr)
                   Session.Scalar("INSERT INTO dailypro (date, slno, itemcode, itemname, proqty, prounit, compid, year) VALUES ('05/20/2026', 1, 'P1', 'Pump', 4, 'Nos', @p0, @p1)", Comp, Yr)
                   Session.Scalar("INSERT INTO dailyusage (date, slno, itemcode, itemname, qty, qtyunit, compid, year) VALUES ('04/12/2026', 1, 'R1', 'Rice', 2.5, 'Kg', @p0, @p1)", Comp, Yr)
                   Dim P = Session.Forms.RptPro
                   P.Show()
                   P.DateEdit1.DateTime = New Date(2026, 4, 1) : P.DateEdit2.DateTime = New Date(2026, 4, 30)
                   P.SimpleButton1.PerformClick()
                   Assert.Equal(1, P.DataGridView1.RowCount)
                   Assert.Equal("Total : 3.000", P.LabelControl3.Text)
                   Dim U = Session.Forms.RptUsage
                   U.Show()
                   U.DateEdit1.DateTime = New Date(2026, 4, 1) : U.DateEdit2.DateTime = New Date(2026, 4, 30)
                   U.SimpleButton1.PerformClick()
                   Assert.Equal("Total : 2.500", U.LabelControl3.Text)
               End Sub)
    End Sub

End Class
