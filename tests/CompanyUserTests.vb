' Drives the company, user, settings, backup and utility screens reached from the Main form, then
' checks the database and shared settings afterwards. Most tests get a signed-in, visible Main
' form from the Main helper and click a menu item, button or label that opens another form. A form
' shown with ShowDialog blocks that click until it closes, so its steps are registered first with
' WhenShown and must end by closing it. Forms still open after the click returns are driven
' directly. Results are read back through Session.Scalar queries, GeneralSetting and CompSetModule
' values, and the message texts asserted against Ui.Shown.
Imports System.IO
Imports System.Reflection
Imports easyaccount

''' <summary>The company, user and settings jobs of Main, each opened from Main.</summary>
Public Class CompanyUserTests
    ''' <summary>Runs the steps inside a form that the next command shows modally (ShowDialog), once it is up.</summary>
    Private Shared Sub WhenShown(ByVal Frm As Form, ByVal Steps As Action)
        ' ShowDialog does not return until the form closes, so the steps cannot follow the click
        ' that opens it. BeginInvoke queues them on the dialog's own message loop, and they run
        ' after Shown has finished. The steps must close the form themselves, or the opening
        ' click, and with it the test, never returns.
        AddHandler Frm.Shown, Sub(s, e) Frm.BeginInvoke(Steps)
    End Sub

    ''' <summary>A mouse click on a control that has no PerformClick (a label).</summary>
    Friend Shared Sub ClickOn(ByVal Target As Control)
        ' OnClick is protected, so it is reached by reflection. Invoking the virtual method
        ' dispatches to any override, and it raises the control's Click event without any mouse
        ' input.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The return type is qualified because, inside this class, the bare name Main refers to this
    ''' function. Every caller gets a signed-in session with the Main form already visible.
    ''' </summary>
    Private Shared Function Main() As easyaccount.Main
        Session.SignIn()
        Session.Forms.Main.Show()
        Return Session.Forms.Main
    End Function

    <Fact>
    Public Sub OpenCompanyLoadsTheChosenCompany()
        Ui.Run(Sub()
                   Session.LogIn(Session.SeededUser, Session.SeededPassword)
                   Dim Frm = Session.Forms.Main
                   Frm.Show()
                   Dim Chooser = Session.Forms.CompSel
                   ' Enter on the company grid chooses its current row. The assertions expect that
                   ' row to be Demo Company.
                   WhenShown(Chooser, Sub() Session.Press(Chooser.CompmastDataGridView, Keys.Enter))
                   Frm.OpenCompanyToolStripMenuItem.PerformClick()
                   Assert.Equal("Demo Company", GeneralSetting.MyCompanyName)
                   Assert.Equal("Current Period : 2026-2027", Frm.Label7.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewCompanyIsHiddenInDemoModeAndCompSavesACompany()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   ' In demo mode the New Company menu item is not available, so the company form
                   ' is reached through SimpleButton43 instead.
                   Assert.False(Frm.NewCompanyToolStripMenuItem.Available)
                   Dim Comp = Session.Forms.comp
                   WhenShown(Comp, Sub()
                                       Comp.TextEdit1.Text = "Test Traders"
                                       Session.Press(Comp.TextEdit1, Keys.Enter)
                                       Comp.TextEdit6.Text = "TT"
                                       Comp.TextEdit4.Text = "Chennai"
                                       Comp.TextEdit12.Text = "Rupees"
                                       Comp.TextEdit18.Text = "Rs"
                                       Comp.TextEdit19.Text = "."
                                       Comp.ComboBoxEdit3.Text = "99,99,99,999.00"
                                       Comp.ComboBoxEdit4.Text = "0.00"
                                       Comp.ComboBoxEdit2.Text = "dd/MM/yyyy"
                                       Session.Press(Comp.CheckEdit2, Keys.Enter)
                                       ' SimpleButton1 saves and ToolStripButton3 closes the
                                       ' dialog. The close must come last, so that the click on
                                       ' SimpleButton43 returns and the database checks can run.
                                       Comp.SimpleButton1.PerformClick()
                                       Comp.ToolStripButton3.PerformClick()
                                   End Sub)
                   Frm.SimpleButton43.PerformClick()
                   Assert.Contains("Saved Successfully..!!", Ui.Shown)
                   Dim ID = Session.Scalar("SELECT compid FROM compmast WHERE compname=@p0", "Test Traders")
                   ' A newly saved company must get exactly one financial-year row and at least
                   ' one account group row under its new compid.
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM finyear WHERE compid=@p0", ID)))
                   Assert.True(CInt(Session.Scalar("SELECT COUNT(*) FROM grpmast WHERE compid=@p0", ID)) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub CompanyDigitGroupingChoiceKeepsTheDateTextOfTheSession()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim Comp = Session.Forms.comp
                   ' These locals are captured by the dialog's steps, so their values can be
                   ' asserted after ShowDialog has returned.
                   Dim Choices = 0, Dated = ""
                   WhenShown(Comp, Sub()
                                       Comp.TextEdit1.Text = "Grouping Traders"
                                       Comp.TextEdit19.Text = "."
                                       ' Enter on the separator field, followed by a pump of
                                       ' pending messages, lets the form rebuild the grouping
                                       ' choices before they are counted. Two choices are
                                       ' expected.
                                       Session.Press(Comp.TextEdit19, Keys.Enter)
                                       Ui.Pump()
                                       Choices = Comp.ComboBoxEdit3.Properties.Items.Count
                                       ' The date is formatted with the session's date format
                                       ' while the company form is still open. The expected text
                                       ' is day, month and four-digit year separated by slashes,
                                       ' so editing a new company must not change the session's
                                       ' format.
                                       Dated = Format(New Date(2027, 3, 31), CompSetModule.CSDateFormat)
                                       Comp.ToolStripButton3.PerformClick()
                                   End Sub)
                   Frm.SimpleButton43.PerformClick()
                   Assert.Equal(2, Choices)
                   Assert.Equal("31/03/2027", Dated)
               End Sub)
    End Sub

    <Fact>
    Public Sub CompanySettingsAreSavedAndTakeEffect()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   ' The current flag is read first, so the test can toggle it in either direction
                   ' and restore it at the end.
                   Dim Before = CBool(Session.Scalar("SELECT usedrcr FROM compmast WHERE compid=@p0", GeneralSetting.MyCompanyID))
                   Dim Settings = Session.Forms.CompSetting
                   WhenShown(Settings, Sub()
                                           Settings.CheckEdit2.Checked = Not Before
                                           Settings.SimpleButton1.PerformClick()
                                       End Sub)
                   Frm.CompanySettingsToolStripMenuItem.PerformClick()
                   Assert.Equal(Not Before, CBool(Session.Scalar("SELECT usedrcr FROM compmast WHERE compid=@p0", GeneralSetting.MyCompanyID)))
                   ' With Before True the saved flag becomes False and DrTo must read "To". With
                   ' Before False it becomes True and DrTo must read "Dr".
                   Assert.Equal(If(Before, "To", "Dr"), CompSetModule.DrTo)
                   ' The column is written back directly, so later tests see the company's
                   ' original setting.
                   Session.Scalar("UPDATE compmast SET usedrcr=@p0 WHERE compid=@p1", Before, GeneralSetting.MyCompanyID)
               End Sub)
    End Sub

    <Fact>
    Public Sub GeneralSettingsAreSavedAndASingleStockNeedsItsConnection()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim Settings = Session.Forms.GenSetting
                   WhenShown(Settings, Sub()
                                           ' With CheckEdit1 ticked and TextEdit3 empty, the first
                                           ' save must be refused with the stock connection
                                           ' message asserted below. The second save, with
                                           ' CheckEdit1 cleared, is expected to store the backup
                                           ' path.
                                           Settings.CheckEdit1.Checked = True
                                           Settings.TextEdit3.Text = ""
                                           Settings.SimpleButton1.PerformClick()
                                           Settings.CheckEdit1.Checked = False
                                           Settings.TextEdit4.Text = "/tmp/easyaccount-backup"
                                           Settings.SimpleButton1.PerformClick()
                                       End Sub)
                   Frm.ToolStripMenuItem27.PerformClick()
                   Assert.Contains("Please Type STOCK CONNECTION for the Single Stock System..!!", Ui.Shown)
                   Assert.Equal("/tmp/easyaccount-backup", CStr(Session.Scalar("SELECT backuppath FROM genoptions")))
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickStartKeepsItsStartUpFlag()
        Ui.Run(Sub()
                   ' The quick start form is still open after the click. The check box writes to
                   ' genoptions as soon as it changes, with no save button, so each toggle is read
                   ' back at once.
                   Main().QuickStartToolStripMenuItem.PerformClick()
                   Session.Forms.QuickStart.CheckEdit1.Checked = True
                   Assert.True(CBool(Session.Scalar("SELECT showquickstart FROM genoptions")))
                   Session.Forms.QuickStart.CheckEdit1.Checked = False
                   Assert.False(CBool(Session.Scalar("SELECT showquickstart FROM genoptions")))
               End Sub)
    End Sub

    <Fact>
    Public Sub UserCreationAddsALoginAndRefusesAShortName()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim NewUser = Session.Forms.MastUser
                   WhenShown(NewUser, Sub()
                                          NewUser.TextEdit1.Text = "clerk"
                                          ' "clerk" has 5 characters, below the 6 to 10 allowed,
                                          ' so this save must show the length message. "clerk01"
                                          ' has 7 characters and passes.
                                          NewUser.SimpleButton1.PerformClick()
                                          NewUser.TextEdit1.Text = "clerk01"
                                          NewUser.TextEdit2.Text = "secret"
                                          NewUser.TextEdit3.Text = "secret"
                                          NewUser.ComboBoxEdit1.Text = "Accountant"
                                          NewUser.SimpleButton1.PerformClick()
                                      End Sub)
                   Frm.UserCreationToolStripMenuItem.PerformClick()
                   Assert.Contains("Username must be 6 - 10 Characters Only...", Ui.Shown)
                   ' Logging in with the new credentials proves the row was stored with its
                   ' password and its user type.
                   Session.LogIn("clerk01", "secret")
                   Assert.Equal("clerk01", GeneralSetting.MyUserName)
                   Assert.Equal("Accountant", GeneralSetting.MyUserGrp)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserSettingsGiveAUserTypeTheRightToAForm()
        Ui.Run(Sub()
                   Main().UserSettingsToolStripMenuItem.PerformClick()
                   Dim Rights = Session.Forms.UserRights
                   ' The popup is closed before the index is set, and Enter then loads the rights
                   ' of the chosen user type. The later check under Guest only passes if index 2
                   ' is that type.
                   Rights.ComboBoxEdit1.ClosePopup()
                   Rights.ComboBoxEdit1.SelectedIndex = 2
                   Session.Press(Rights.ComboBoxEdit1, Keys.Enter)
                   With Rights.DataGridView1
                       For Each Row As DataGridViewRow In .Rows
                           ' Only the view cell of the SQLWindow row is ticked. DelComp is left
                           ' unticked and serves as the negative case.
                           If CStr(Row.Cells("formnamecol").Value) = "SQLWindow" Then Row.Cells("viewcol").Value = True
                       Next
                   End With
                   Rights.ToolStripButton6.PerformClick()
                   GeneralSetting.MyUserGrp = "Guest"
                   Assert.True(GeneralSetting.HaveRight("SQLWindow", "RView"))
                   Assert.False(GeneralSetting.HaveRight("DelComp", "RView"))
               End Sub)
    End Sub

    <Fact>
    Public Sub UserSettingsLoadAnotherUserTypeWithoutBlankRows()
        Ui.Run(Sub()
                   Main().UserSettingsToolStripMenuItem.PerformClick()
                   Dim Rights = Session.Forms.UserRights
                   Rights.ComboBoxEdit1.ClosePopup()
                   Rights.ComboBoxEdit1.SelectedIndex = 2
                   Session.Press(Rights.ComboBoxEdit1, Keys.Enter)
                   ' The row count for one type is kept, so that loading a second type can be
                   ' checked for extra blank rows.
                   Dim Count = Rights.DataGridView1.RowCount
                   Rights.ComboBoxEdit1.SelectedIndex = 1
                   Session.Press(Rights.ComboBoxEdit1, Keys.Enter)
                   Assert.Equal(Count, Rights.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub AdminSettingsChangeThePasswordOnlyWithTheOldOne()
        Ui.Run(Sub()
                   ' The password is stored through MastUser.EncodePass, so LogIn can compare it
                   ' in the same encoded form.
                   Session.Scalar("INSERT INTO usermast (username, pass, usertype) VALUES (@p0, @p1, 'Admin')", "owner01", MastUser.EncodePass("first1"))
                   Session.LogIn("owner01", "first1")
                   Session.Forms.Main.Show()
                   Session.Forms.Main.AdminSettingsToolStripMenuItem.PerformClick()
                   Dim Frm = Session.Forms.adminPass
                   ' A wrong old password, with matching new ones, must be refused. The retry
                   ' changes only the old password field and keeps the new ones.
                   Frm.TextEdit1.Text = "bad"
                   Frm.TextEdit2.Text = "second"
                   Frm.TextEdit3.Text = "second"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("YOU DIDN'T PROVIDE A VALID PASSWORD..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "first1"
                   Frm.SimpleButton1.PerformClick()
                   ' The name is cleared first, so the final assertion proves the login with the
                   ' new password succeeded rather than leaving the earlier name in place.
                   GeneralSetting.MyUserName = ""
                   Session.LogIn("owner01", "second")
                   Assert.Equal("owner01", GeneralSetting.MyUserName)
               End Sub)
    End Sub

    <Fact>
    Public Sub ManageFinancialYearIsRefusedInDemoMode()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   ' The count taken before opening the form must be unchanged afterwards, because
                   ' demo mode refuses the change.
                   Dim Years = CInt(Session.Scalar("SELECT COUNT(*) FROM finyear"))
                   Dim Manage = Session.Forms.FinYearMng
                   WhenShown(Manage, Sub()
                                         Manage.SimpleButton1.PerformClick()
                                         Manage.ToolStripButton2.PerformClick()
                                     End Sub)
                   Frm.ManageFinancialYearToolStripMenuItem.PerformClick()
                   Assert.Equal(Years, CInt(Session.Scalar("SELECT COUNT(*) FROM finyear")))
               End Sub)
    End Sub

    ''' <summary>The damage stock that the year end carries forward, recomputed as its posting does before it (demo mode refuses the posting itself).</summary>
    <Fact>
    Public Sub YearEndDamageStockStartsFromTheCurrentYearsOpeningDamage()
        Ui.Run(Sub()
                   Main()
                   StockTests.AddUnit("Bag")
                   StockTests.AddItem("D8", "Cement Bag", "Bag", 10)
                   ' The UPDATE runs before the later-year row is inserted, so only the existing
                   ' rows get 3 and the new row keeps 9. The expected 3 shows the recomputation
                   ' starts from the current year's opening damage, not the later year's.
                   Session.Scalar("UPDATE itemmasteryear SET opdamagestock=3 WHERE itemid=(SELECT itemid FROM itemmaster WHERE itemname='Cement Bag')")
                   Session.Scalar("INSERT INTO itemmasteryear (itemid, year, opstock, opdamagestock, compid) SELECT itemid, '2027-2028', 0, 9, compid FROM itemmaster WHERE itemname='Cement Bag'")
                   CurStockFunctions.UpdateDamageStock()
                   Assert.Equal(3D, CDec(Session.Scalar("SELECT curdamagestock FROM itemmaster WHERE itemname='Cement Bag'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub YearEndDamageStockShowsPiecesReturnedBeyondItAsAShortfallOfPieces()
        Ui.Run(Sub()
                   Main()
                   ' The unit holds 6 inner Tile pieces per Tile Box and has 1 decimal place.
                   Session.Scalar("INSERT INTO unitmast (unit, decimal, mainunit, innerunit, unitnos, unittype, active) VALUES ('Tile Box', 1, 'Tile Box', 'Tile', 6, 'Multiple', 'True')")
                   StockTests.AddItem("D9", "Floor Tile", "Tile Box", 0)
                   ' OUTPUT INSERTED returns the new purreturnid to Scalar. ISNULL makes the
                   ' reference number 1 when the table is empty, and otherwise the highest number
                   ' plus 1.
                   Dim ReturnID = Session.Scalar("INSERT INTO purreturnmain (purreturnrefno, returntype, compid, year) OUTPUT INSERTED.purreturnid SELECT ISNULL(MAX(purreturnrefno), 0) + 1, 'Damage Return', @p0, @p1 FROM purreturnmain", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                   Session.Scalar("INSERT INTO purreturndetail (purreturnid, itemid, qty, qtyunit, free, compid, year) SELECT @p0, itemid, 2, 'Tile', 0, compid, @p1 FROM itemmaster WHERE itemname='Floor Tile'", ReturnID, CompSetModule.CurAcYear)
                   CurStockFunctions.UpdateDamageStock()
                   ' The item starts with no damage stock, and 2 loose Tile pieces are returned.
                   ' The expected -0.2 carries the 2 pieces in the decimal digit, not 2/6 of a
                   ' box.
                   Assert.Equal(-0.2D, CDec(Session.Scalar("SELECT curdamagestock FROM itemmaster WHERE itemname='Floor Tile'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteCompanyAsksThePasswordAndDemoModeKeepsTheCompany()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim Delete = Session.Forms.DelComp
                   WhenShown(Delete, Sub()
                                         Delete.ComboBoxEdit1.SelectedIndex = 0
                                         Delete.ComboBoxEdit2.SelectedIndex = 0
                                         Delete.TextEdit1.Text = "wrong"
                                         Session.Press(Delete.TextEdit1, Keys.Enter)
                                         ' After a wrong password and Enter, the delete button
                                         ' must stay disabled. Enter with the seeded password must
                                         ' enable it.
                                         Assert.False(Delete.SimpleButton1.Enabled)
                                         Delete.TextEdit1.Text = Session.SeededPassword
                                         Session.Press(Delete.TextEdit1, Keys.Enter)
                                         Assert.True(Delete.SimpleButton1.Enabled)
                                         Delete.SimpleButton1.PerformClick()
                                         Delete.ToolStripButton2.PerformClick()
                                     End Sub)
                   Frm.ToolStripMenuItem31.PerformClick()
                   Assert.Contains("YOU DIDN'T PROVIDE A VALID PASSWORD..!!", Ui.Shown)
                   ' The company still has its one financial-year row, so the delete click did not
                   ' remove it in demo mode.
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM finyear WHERE compid=@p0", GeneralSetting.MyCompanyID)))
               End Sub)
    End Sub

    ''' <summary>Characters typed into a control as the keyboard sends them: each key down, then its character.</summary>
    Private Shared Sub TypeKeys(ByVal Target As Control, ByVal Typed As String)
        ' WndProc is protected and is reached by reflection, so each message goes through the
        ' control's normal key handling.
        Dim WndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each Ch In Typed
            ' Keys.D0 to Keys.D9 share the codes of the characters '0' to '9', so a digit converts
            ' directly. Every other character sends an OemQuestion key down. In the strings typed
            ' here that is only the slash.
            Dim Key = If(Char.IsDigit(Ch), CType(AscW(Ch), Keys), Keys.OemQuestion)
            ' A key down (&H100) is followed by a character message (&H102) carrying the real
            ' character, matching what the keyboard sends. Reading Handle creates the control's
            ' window if it does not exist yet.
            WndProc.Invoke(Target, New Object() {Message.Create(Target.Handle, &H100, New IntPtr(Key), IntPtr.Zero)})
            WndProc.Invoke(Target, New Object() {Message.Create(Target.Handle, &H102, New IntPtr(AscW(Ch)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub ChangeDateSetsTheEntryDate()
        Ui.Run(Sub()
                   Main().ToolStripMenuItem64.PerformClick()
                   Dim Box = Session.Forms.ChDate.DateEdit1
                   ' Selecting everything first makes the typed text replace the current date
                   ' instead of being inserted into it.
                   Box.SelectAll()
                   TypeKeys(Box, "21/09/2026")
                   Assert.Equal(New Date(2026, 9, 21), Box.DateTime)
                   ' The value is cleared before the same date is typed as eight digits with no
                   ' separators. Enter then commits it to CompSetModule.CSLastDate.
                   Box.EditValue = Nothing
                   TypeKeys(Box, "20092026")
                   Session.Press(Box, Keys.Enter)
                   Assert.Equal(New Date(2026, 9, 20), CompSetModule.CSLastDate)
               End Sub)
    End Sub

    <Fact>
    Public Sub BillPrintSettingSavesTheBillLayout()
        Ui.Run(Sub()
                   ' Label4 opens the bill print settings and has no PerformClick, so ClickOn
                   ' raises its Click event.
                   ClickOn(Main().Label4)
                   Dim Frm = Session.Forms.BillPrintSetting
                   Frm.TextEdit1.Text = "Test Layout"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Frm.TextEdit2.Text = "30"
                   Frm.TextEdit3.Text = "80"
                   Session.Press(Frm.TextEdit3, Keys.Enter)
                   Frm.ComboBoxEdit1.ClosePopup()
                   Frm.ComboBoxEdit1.Text = "ItemName"
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.TextEdit5.Text = "2"
                   Session.Press(Frm.TextEdit5, Keys.Enter)
                   Frm.TextEdit6.Text = "5"
                   Session.Press(Frm.TextEdit6, Keys.Enter)
                   Session.Press(Frm.CheckEdit2, Keys.Enter)
                   ' The field box is emptied and Enter pressed, ending the field entry before the
                   ' layout is saved.
                   Frm.ComboBoxEdit1.ClosePopup()
                   Frm.ComboBoxEdit1.Text = ""
                   Session.Press(Frm.ComboBoxEdit1, Keys.Enter)
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("SAVED..!!", Ui.Shown)
                   ' The 5 typed into TextEdit6 for ItemName must be stored as colleft under the
                   ' layout name.
                   Assert.Equal(5, CInt(Session.Scalar("SELECT colleft FROM salesbillstru WHERE billstruname=@p0 AND colname=@p1", "Test Layout", "ItemName")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DataImportFillsTheBillsIntoItemTransAndKeepsTheImportLocked()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   CompSetModule.SqlUPSettings()
                   ' A sales bill with a customer name gets a matching itemtrans row with no party
                   ' name. The import is expected to copy the bill's customer into that row.
                   Dim BillID = Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, customername, compid, year) OUTPUT INSERTED.salesbillid VALUES (77, 'Import Customer', @p0, @p1)", GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                   Session.Scalar("INSERT INTO itemtrans (transid, transtype, compid, year) VALUES (@p0, 'Sales Bill', @p1, @p2)", BillID, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                   ClickOn(Frm.Label1)
                   Dim Import = Session.Forms.DataImport
                   ' A wrong password must keep SimpleButton2 disabled. SimpleButton8 still fills
                   ' the bills and reports "Completed..".
                   Import.TextEdit1.Text = "wrong"
                   Import.SimpleButton3.PerformClick()
                   Assert.False(Import.SimpleButton2.Enabled)
                   Import.SimpleButton8.PerformClick()
                   Assert.Contains("Completed..", Ui.Shown)
                   Assert.Equal("Import Customer", CStr(Session.Scalar("SELECT partyname FROM itemtrans WHERE transid=@p0 AND transtype='Sales Bill'", BillID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SqlWindowShowsWhatTheQueryReturns()
        Ui.Run(Sub()
                   Main().ToolStripMenuItem24.PerformClick()
                   Dim Frm = Session.Forms.SQLWindow
                   Frm.TextBox1.Text = "SELECT compname FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID
                   Frm.SimpleButton1.PerformClick()
                   ' A SELECT query shows its result as a DataTable in the grid. The first cell
                   ' holds the seeded company's name.
                   Assert.Equal("Demo Company", CStr(CType(Frm.DataGridView1.DataSource, DataTable).Rows(0)(0)))
                   Frm.TextBox1.Text = "SELECT nothing FROM nowhere"
                   Frm.SimpleButton1.PerformClick()
                   ' Assert.Single requires exactly one entry in Ui.Shown at this point.
                   Assert.Single(Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackUpCopiesTheDatabaseToTheBackUpFolder()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim Folder = Path.Combine(Path.GetTempPath(), "easyaccount-backup-test")
                   ' CreateDirectory does nothing if the folder already exists, so repeated runs
                   ' reuse it.
                   Directory.CreateDirectory(Folder)
                   Session.Scalar("UPDATE genoptions SET backuppath=@p0", Folder)
                   Frm.BackUpToolStripMenuItem.PerformClick()
                   Assert.Contains("SUCCESSFULLY DATABASE BACK-UP COMPLETED..!!", Ui.Shown)
                   ' The backup file is named "easy" followed by today's date as ddMMyyyy and
                   ' ".MDF.bak".
                   Assert.True(File.Exists(Path.Combine(Folder, "easy" & Format(Today, "ddMMyyyy") & ".MDF.bak")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BackUpWithNoFolderSetSaysSoAndTheSettingsStillOpen()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   ' The stored path is kept, and the Finally block puts it back even when an
                   ' assertion fails.
                   Dim Was = Session.Scalar("SELECT backuppath FROM genoptions")
                   Session.Scalar("UPDATE genoptions SET backuppath=NULL")
                   Try
                       Frm.BackUpToolStripMenuItem.PerformClick()
                       Assert.Contains("SELECTED BACK-UP DIRECTORY DOES NOT EXIST..!!", Ui.Shown)
                       Dim Settings = Session.Forms.GenSetting
                       ' The settings form closes itself as soon as it is shown. This proves it
                       ' still opens when no backup folder is set.
                       WhenShown(Settings, Sub() Settings.Close())
                       Frm.ToolStripMenuItem27.PerformClick()
                   Finally
                       Session.Scalar("UPDATE genoptions SET backuppath=@p0", Was)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginAgainSignsTheUserIn()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   ' The name is cleared, so the status label can only show the user after the
                   ' login dialog has signed in again.
                   GeneralSetting.MyUserName = ""
                   Dim Again = Session.Forms.Login
                   WhenShown(Again, Sub()
                                        Again.TextEdit1.Text = Session.SeededUser
                                        Session.Press(Again.TextEdit1, Keys.Enter)
                                        Again.TextEdit2.Text = Session.SeededPassword
                                        Session.Press(Again.TextEdit2, Keys.Enter)
                                    End Sub)
                   Frm.ToolStripMenuItem113.PerformClick()
                   Assert.Equal("User Name : admin", Frm.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerFeedbackIsMailed()
        Ui.Run(Sub()
                   Main().TSBtnCustFeedBack.PerformClick()
                   Dim Frm = Session.Forms.email
                   Frm.TextEdit1.Text = "support@example.com"
                   Frm.TextEdit2.Text = "owner@example.com"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type E-MAIL ADDRESSES and MESSAGE..!!", Ui.Shown)
                   ' Ticks make the message unique, so the file search cannot match mail left by
                   ' an earlier run.
                   Dim Message = "Feedback test " & Now.Ticks
                   Frm.TextBox1.Text = Message
                   Frm.SimpleButton1.PerformClick()
                   Dim Folder = "/tmp/easyaccount-mail"
                   ' Sending is checked by finding the unique message in one of the files in the
                   ' mail folder.
                   Assert.Contains(Directory.GetFiles(Folder), Function(f) File.ReadAllText(f).Contains(Message))
               End Sub)
    End Sub

    <Fact>
    Public Sub WebBrowserOpensFromTheToolbar()
        Ui.Run(Sub()
                   Main().ToolStripButton15.PerformClick()
                   ' The browser is found among the open forms. Single requires exactly one open
                   ' Browser.
                   Dim Frm = Application.OpenForms.OfType(Of Browser)().Single()
                   Assert.Equal(600, Frm.ToolStripTextBox1.Width)
                   Frm.ToolStripTextBox1.Text = "about:blank"
                   Frm.ToolStripButton1.PerformClick()
                   Assert.True(Frm.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteCompanyListsEachCompanyOnceWhenTheHiddenOnesAreShown()
        Ui.Run(Sub()
                   Dim Frm = Main()
                   Dim Delete = Session.Forms.DelComp
                   Dim Listed = 0
                   WhenShown(Delete, Sub()
                                         Try
                                             ' Clicking the panel lists the hidden companies as
                                             ' well. The Finally block closes the dialog even if
                                             ' this throws, so ShowDialog returns.
                                             ClickOn(Delete.PanelControl1)
                                             Listed = Delete.ComboBoxEdit1.Properties.Items.Count
                                         Finally
                                             Delete.ToolStripButton2.PerformClick()
                                         End Try
                                     End Sub)
                   Frm.ToolStripMenuItem31.PerformClick()
                   ' Each company row in compmast must be listed exactly once, with no duplicates
                   ' added.
                   Assert.Equal(CInt(Session.Scalar("SELECT COUNT(*) FROM compmast")), Listed)
               End Sub)
    End Sub

    <Fact>
    Public Sub BillPrintSettingLoadsALayoutAgainWithOneRowForEachField()
        Ui.Run(Sub()
                   Dim M = Main()
                   For Each Field In {"ItemName", "Qty"}
                       ' The two fields get slno 0 for ItemName and 1 for Qty, so Qty is expected
                       ' in the second grid row.
                       Session.Scalar("INSERT INTO salesbillstru (billstruname, colname, colleft, coltop, visible, noofline, colwidth, slno, bold) VALUES ('Reload Layout', @p0, 4, 2, 'True', 30, 80, @p1, 'False')", Field, If(Field = "Qty", 1, 0))
                   Next
                   ClickOn(M.Label4)
                   Dim Frm = Session.Forms.BillPrintSetting
                   Frm.TextEdit1.Text = "Reload Layout"
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   ' Enter is pressed twice on the name, so the layout is loaded again. The grid
                   ' must still hold one row per field, 2 in all, rather than 4.
                   Session.Press(Frm.TextEdit1, Keys.Enter)
                   Assert.Equal(2, Frm.DataGridView1.RowCount)
                   Assert.Equal("Qty", Frm.DataGridView1.Item("colnamecol", 1).Value)
               End Sub)
    End Sub
End Class
