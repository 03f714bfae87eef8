' Drives a form that rolls a company's accounts into the next financial year, or re-posts an
' existing later year from an earlier one. Each run reads the ledger-year and item-year rows of a
' source year. It computes opening figures for the target year: carried balances and stock, or
' zeros, as chosen by two radio groups. It saves them through small helpers that each open their
' own connection and transaction, update the row and insert it when missing. The cash,
' opening-stock and closing-stock ledgers are adjusted last. UnderTransfer blocks exit and
' re-entry while DoEvents keeps the UI live, and PostingFailed carries helper failures back to the
' button handlers.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Public Class FinYearMng
    ''' <summary>
    ''' True from the start of a posting run until its Finally block. Every exit path and both run
    ''' buttons check it, because the DoEvents calls inside the posting loops let clicks and key
    ''' presses reach the form mid-run.
    ''' </summary>
    Private UnderTransfer As Boolean = False
    ''' <summary>
    ''' Set by CreateNewAcYear and SaveNewLedgers when a save fails during a run.
    ''' </summary>
    Private PostingFailed As Boolean = False
    ''' <summary>
    ''' Binds the table adapter to the configured connection, fills the company's FinYear rows and
    ''' resets the labels. FindLastAcYearOfCompany must run before LoadExistingCompYears, because
    ''' the latter removes the year held in LabelControl6 from the combo list.
    ''' </summary>
    Private Sub LoadSettings()
        TAFinYear.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAFinYear.Fill(Me.EasyaccountDataSet1.FinYear, GeneralSetting.MyCompanyID)
        Me.Text = GeneralSetting.FText("Financial Year Management")
        ' The selected-year labels stay blank until ComboBoxEdit1_SelectedIndexChanged fills them
        ' for a picked year.
        LabelControl11.Text = ""
        LabelControl12.Text = ""
        LabelControl15.Text = ""
        LabelControl2.Text = GeneralSetting.MyCompanyName
        LabelControl3.Text = CurAcYear
        FindLastAcYearOfCompany()
        LoadExistingCompYears()
    End Sub

    ''' <summary>
    ''' While a run is active, closing is refused by setting e.Cancel. Otherwise the form is
    ''' disposed and MemoryManagement.FlushMemory is called.
    ''' </summary>
    Private Sub FinYearMng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If UnderTransfer = False Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        Else
            e.Cancel = True
            msg("New Financial Year Under Creation..! Unable to EXIT..!!", "UNABLE TO EXIT..!!")
            Exit Sub
        End If
    End Sub
    Private Sub FinYearMng_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Tab is swallowed by handing Keys.None to the base, so it does no focus navigation. During a
    ''' run, Escape shows the warning and leaves the function early, which returns the Boolean
    ''' default False, so the key counts as unhandled.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            If UnderTransfer = False Then
                Dim ExitResult As MsgBoxResult
                ExitResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ExitResult = MsgBoxResult.Yes Then
                    Me.Dispose()
                    MemoryManagement.FlushMemory()
                End If
            Else
                msg("New Financial Year Under Creation..! Unable to EXIT..!!", "UNABLE TO EXIT..!!")
                Exit Function
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Uses the same guard as the closing handler, so the toolbar exit does nothing but warn during
    ''' a run.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If UnderTransfer = False Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        Else
            msg("New Financial Year Under Creation..! Not able to EXIT..!!", "UNABLE TO EXIT..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Uses the same guard as the toolbar exit, for the menu item.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If UnderTransfer = False Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        Else
            msg("New Financial Year Under Creation..! Not able to EXIT..!!", "UNABLE TO EXIT..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the form in place: it disposes the designer components and every child control,
    ''' recreates them with InitializeComponent, then reloads settings. It is ignored during a run,
    ''' because the posting loop reads the radio groups and writes the labels that this would tear
    ''' down.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If UnderTransfer = True Then
            Exit Sub
        End If
        components.Dispose()
        ' Disposing a control removes it from Me.Controls, so the count drops on each pass and the
        ' loop ends when none remain.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    'Run new finyear coding here
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The checks run in order: demo mode, then the RSave right, then the re-entry guard. Only
        ' after all three pass does UnderTransfer get set.
        If IsDemo = True Then
            Exit Sub
        End If
        If HaveRight(Me.Name, "RSave") = False Then 'not have edit right
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' DoEvents inside the loops can deliver a second click on this button; that click returns
        ' here instead of starting a parallel run.
        If UnderTransfer = True Then
            Exit Sub
        End If
        UnderTransfer = True
        PostingFailed = False
        ' The Finally block clears UnderTransfer on every exit, including the early Exit Sub after
        ' a failed CreateNewAcYear and the exit after failed posting.
        Try
        ' Writes or refreshes the finyear row for the target year in LabelControl8 first. If that
        ' fails, PostingFailed stops the run before any ledger or item is touched.
        CreateNewAcYear()
        If PostingFailed = True Then
            Exit Sub
        End If
        Me.Label1.Visible = True
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using LedCon As New SqlConnection(MyCon)
            LedCon.Open()

            Dim LedQuery As String = ""
            ' Reads every ledger-year row of CurAcYear for the company; each one becomes an
            ' opening row in the target year.
            LedQuery = "SELECT LedgerMastYear.LedgerID, LedgerMastYear.Year, LedgerMastYear.DrCr, LedgerMastYear.CompID, ledgermast.ledgername, LedgerMastYear.OpBalance FROM LedgerMastYear INNER JOIN LedgerMast ON LedgerMastYear.LedgerID = LedgerMast.LedgerID WHERE ledgermast.compid=@CompID and (LedgerMastYear.Year = @Year)"
            Dim LedCmd As New SqlCommand(LedQuery, LedCon)
            LedCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            LedCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            ' CloseConnection ties LedCon to this reader, so closing the reader later also closes
            ' the connection. That is why LedCon is opened again before the item query.
            Dim LedRdr As SqlDataReader = LedCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With LedRdr
                If .HasRows = True Then
                    Do While .Read
                        ' Index 0 carries forward balances that CurLedBalance computes up to
                        ' CSToDate for the year in LabelControl6. Index 1 posts every ledger with
                        ' a zero opening balance and keeps its current Dr/Cr side.
                        If Me.RadioGroup1.SelectedIndex = 0 Then
                            ' Each dictionary entry pairs a balance amount with its Dr/Cr side.
                            ' Every entry writes the same ledger-year row of the target year, so
                            ' when there is more than one entry, the last one written stands.
                            Dim LedBalances As Dictionary(Of Decimal, String) = CurLedBalance(LedRdr("ledgerid"), CSToDate, LabelControl6.Text)
                            For Each ThisBalance As KeyValuePair(Of Decimal, String) In LedBalances
                                Me.Label1.Text = "Posting " & LedRdr("ledgername") & " Details..."
                                My.Application.DoEvents()
                                ' Ledgers whose primary group is the Profit & Loss Account start
                                ' the new year at zero but keep the side from the balance. All
                                ' other ledgers carry the computed amount.
                                If IsPLGroup(LedRdr("LedgerId"), CurAcYear) = False Then
                                    'Below coding will use to update ledger balance
                                    Call SaveNewLedgers(1, LedRdr("ledgerid"), LabelControl8.Text, ThisBalance.Key, ThisBalance.Value, MyCompanyID)
                                Else
                                    Call SaveNewLedgers(1, LedRdr("ledgerid"), LabelControl8.Text, 0, ThisBalance.Value, MyCompanyID)
                                End If
                            Next
                        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                            Me.Label1.Text = "Posting " & LedRdr("ledgername") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewLedgers(1, LedRdr("ledgerid"), LabelControl8.Text, 0, LedRdr("drcr"), MyCompanyID)
                        End If
                    Loop
                End If
            End With

            ' Runs before the item query opens, so whatever UpdateDamageStock writes is already
            ' visible in that query's CurDamageStock column.
            Me.Label1.Text = "Updating DAMAGE STOCK Details..."
            My.Application.DoEvents()
            UpdateDamageStock()

            Dim ItmQry As String = ""
            ItmQry = "SELECT itemmaster.itemname, ItemMasterYear.ItemID, ItemMasterYear.Year, ItemMasterYear.OpStock, ItemMasterYear.OpDamageStock, ItemMasterYear.CompID, ItemMaster.CurDamageStock, itemmaster.itemcode FROM ItemMasterYear INNER JOIN ItemMaster ON ItemMasterYear.ItemID = ItemMaster.ItemID WHERE ItemMasterYear.CompID =@CompID AND ItemMasterYear.Year =@Year"
            LedRdr.Close()
            ' The ledger reader's Close also closed LedCon through CloseConnection, so it must be
            ' reopened before the next command.
            LedCon.Open()
            Dim ItmCmd As New SqlCommand(ItmQry, LedCon)
            ItmCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ItmCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim ItmRdr As SqlDataReader = ItmCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With ItmRdr
                If .HasRows = True Then
                    Do While .Read
                        ' Index 0 opens each item with its final stock recomputed up to CSToDate;
                        ' index 1 opens it at zero. Both options carry CurDamageStock forward as
                        ' the opening damage stock.
                        If Me.RadioGroup2.SelectedIndex = 0 Then
                            Me.Label1.Text = "Posting " & ItmRdr("itemname") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewItems(1, ItmRdr("itemid"), LabelControl8.Text, GetFinalStock(ItmRdr("itemid"), ItmRdr("itemname"), CSToDate), ItmRdr("curdamagestock"), MyCompanyID, ItmRdr("itemname"), ItmRdr("itemcode"))
                        ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                            Me.Label1.Text = "Posting " & ItmRdr("itemname") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewItems(1, ItmRdr("itemid"), LabelControl8.Text, 0, ItmRdr("curdamagestock"), MyCompanyID, ItmRdr("itemname"), ItmRdr("itemcode"))
                        End If
                    Loop
                End If
            End With

            'update cash ledger 
            Call UpDateCashLedger(LabelControl8.Text, FindCashLedgerID)

            'update opening stock amt
            Call UpdateOpeningStockAmt(LabelControl8.Text, FindOpStockLedgerID, FindBSClStockLedgerID, FindBSClStockLedgerAmount(FindBSClStockLedgerID, LabelControl8.Text))

            ' PostingFailed is checked only after every step has run, so ledgers and items that
            ' saved earlier stay committed. A failed run reports an error and leaves SimpleButton1
            ' enabled for another attempt, which updates the rows already written instead of
            ' duplicating them.
            If PostingFailed = True Then
                Me.Label1.Text = "POSTING NOT COMPLETED...!!"
                msg("NEW ACCOUNTING YEAR NOT FULLY CREATED..!!", "ERROR..!!")
                Exit Sub
            End If
            Me.Label1.Text = "POSTING SUCCESSFULLY COMPLETED...!!"

            msg("NEW ACCOUNTING YEAR SUCCESSFULLY CREATED..!!", "SUCCESS..!!")
            ' Disabled after success so the same year cannot be rolled again from this form
            ' instance.
            Me.SimpleButton1.Enabled = False
        End Using
        Finally
            UnderTransfer = False
        End Try

    End Sub

    'it will create new acyear and retained old
    Private Sub CreateNewAcYear()
        ' On any error the transaction is rolled back, the message shown and PostingFailed set, so
        ' the caller stops.
        On Error GoTo err_gg

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Dim SaveRowCount As Integer
        Dim LedCom As SqlCommand
        Dim LedConn As New SqlConnection(MyCon)
        LedConn.Open()

        LedCom = New SqlCommand
        LedCom.Connection = LedConn

        Dim LedTrans As SqlTransaction = LedConn.BeginTransaction
        LedCom.Transaction = LedTrans

        ' The company name is updated on an existing target-year row, and a row is inserted only
        ' when none matched, so rerunning never duplicates the year.
        LedCom.CommandText = "UPDATE finyear SET compname=@CompName WHERE compid=@CompID and year=@Year"
        LedCom.Parameters.AddWithValue("@CompName", If(GeneralSetting.MyCompanyName, ""))
        LedCom.Parameters.AddWithValue("@CompID", MyCompanyID)
        LedCom.Parameters.AddWithValue("@Year", LabelControl8.Text)
        SaveRowCount = LedCom.ExecuteNonQuery

        If SaveRowCount = 0 Then
            ' lastentrydate starts equal to the year start. ledgerflag and itemflag record which
            ' radio options were used to create the year.
            LedCom.CommandText = "INSERT INTO [dbo].[finyear] ([compname], [compid], [yearstartfrom], [yearendto], [year], [lastentrydate], [ledgerflag], [itemflag], [modifiedflag])VALUES (@CompName, @CompID, @YearStart, @YearEnd, @Year, @YearStart, @LedgerFlag, @ItemFlag, 'False');"
            ' The labels hold day-first text. ParseExact throws unless the text is exactly
            ' dd/MM/yyyy, which sends control to err_gg and rolls back; a valid date is reordered
            ' month-first before being sent as a string parameter.
            LedCom.Parameters.AddWithValue("@YearStart", Format(Date.ParseExact(LabelControl19.Text, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "MM/dd/yyyy"))
            LedCom.Parameters.AddWithValue("@YearEnd", Format(Date.ParseExact(LabelControl20.Text, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), "MM/dd/yyyy"))
            LedCom.Parameters.AddWithValue("@LedgerFlag", Me.RadioGroup1.SelectedIndex)
            LedCom.Parameters.AddWithValue("@ItemFlag", Me.RadioGroup2.SelectedIndex)
            LedCom.ExecuteNonQuery()
        End If

        LedTrans.Commit()
        LedTrans = Nothing
        LedCom = Nothing
        LedConn.Close()
        LedConn.Dispose()

        Exit Sub
err_gg:     'if error then rollback and save nothing
        ' LedTrans is still Nothing when the error came before BeginTransaction, for example while
        ' opening the connection, so the rollback is skipped in that case.
        If LedTrans IsNot Nothing Then LedTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If LedConn IsNot Nothing Then LedConn.Dispose()
        PostingFailed = True
    End Sub

    ''' <summary>
    ''' Refreshes the item's current stock through UpdateCurStock for CurDate, then reads that stock
    ''' back rounded to the item's decimal places. Returns 0 when no matching row exists.
    ''' </summary>
    Private Function GetFinalStock(ByVal ItemID As Integer, ByVal ItemName As String, ByVal CurDate As Date) As Decimal
        Dim FinalStk As Decimal = 0
        UpdateCurStock(ItemID, ItemName, CurDate)

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using ItmCon As New SqlConnection(MyCon)
            ItmCon.Open()

            Dim ItmQuery As String
            ' The join with itemmasteryear can return one row per year. Only the first row is
            ' read; since curstock comes from itemmaster, every row carries the same value.
            ItmQuery = "SELECT itemmaster.curstock, itemmaster.unit, itemmaster.decimal FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemid=@ItemID and itemmaster.itemname=@ItemName and itemmaster.CompID =@CompID"
            Dim ItmCmd As New SqlCommand(ItmQuery, ItmCon)
            ItmCmd.Parameters.AddWithValue("@ItemID", ItemID)
            ItmCmd.Parameters.AddWithValue("@ItemName", If(ItemName, ""))
            ItmCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim ItmRdr As SqlDataReader = ItmCmd.ExecuteReader

            If ItmRdr.HasRows = True Then
                ItmRdr.Read()
                ' FormatNumber gives a string rounded to the item's decimals, which is then
                ' converted back to Decimal. For example, curstock 12.3456 with decimal 2 gives
                ' "12.35" and so 12.35.
                FinalStk = FormatNumber(ItmRdr("curstock"), ItmRdr("decimal"))
            End If
        End Using

        Return FinalStk
    End Function

    ''' <summary>
    ''' Saves one ledger's opening balance and side into the NewYear row inside its own transaction
    ''' and marks the row modified. A new row starts with a current balance of 0 Dr and default
    ''' receipt fields. An error rolls back only this ledger and sets PostingFailed, while the
    ''' caller's loop goes on to the next ledger.
    ''' </summary>
    Private Sub SaveNewLedgers(ByVal CallFrom As Byte, ByVal LedID As Integer, ByVal NewYear As String, ByVal OPBal As Decimal, ByVal DrCr As String, ByVal ExCompID As Integer)
        On Error GoTo err_gg

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Dim SaveRowCount As Integer
        Dim LedCom As SqlCommand
        Dim LedConn As New SqlConnection(MyCon)
        LedConn.Open()

        LedCom = New SqlCommand
        LedCom.Connection = LedConn

        Dim LedTrans As SqlTransaction = LedConn.BeginTransaction
        LedCom.Transaction = LedTrans

        LedCom.CommandText = "UPDATE ledgermastyear SET ismodified='True', opbalance=@OpBal, drcr=@DrCr WHERE ledgerid=@LedID and year=@Year and compid=@CompID"
        LedCom.Parameters.AddWithValue("@OpBal", OPBal)
        LedCom.Parameters.AddWithValue("@DrCr", If(DrCr, ""))
        LedCom.Parameters.AddWithValue("@LedID", LedID)
        LedCom.Parameters.AddWithValue("@Year", If(NewYear, ""))
        LedCom.Parameters.AddWithValue("@CompID", ExCompID)
        SaveRowCount = LedCom.ExecuteNonQuery

        ' When no row matched the update, the insert reuses the five parameters already attached
        ' to the command.
        If SaveRowCount = 0 Then
            LedCom.CommandText = "INSERT INTO [dbo].[ledgermastyear] ([ledgerid], [year], [opbalance], [drcr], [compid], [curbalance], [curdrcr], [ismodified], [ispaymentrecd], [receiptrefno], [receiptid], [ispartamt], [partamt])VALUES (@LedID, @Year, @OpBal, @DrCr, @CompID, '0', 'Dr', 'True', 'False', '0', '0', 'False', '0');"
            LedCom.ExecuteNonQuery()
        End If

        LedTrans.Commit()
        LedTrans = Nothing
        LedCom = Nothing
        LedConn.Close()
        LedConn.Dispose()

        Exit Sub
err_gg: 'if error then rollback and save nothing
        If LedTrans IsNot Nothing Then LedTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If LedConn IsNot Nothing Then LedConn.Dispose()
        PostingFailed = True
    End Sub

    ''' <summary>
    ''' Saves an item's opening stock and opening damage stock for NewYear in the main database.
    ''' When IsSingleStkSystem is set, it also saves the opening stock in the database at
    ''' GeneralSetting.StockConStr, where items are matched by name and code rather than by ID. Each
    ''' database gets its own transaction; the main one commits first, then the stock one.
    ''' </summary>
    Private Sub SaveNewItems(ByVal CallFrom As Byte, ByVal ItemID As Integer, ByVal NewYear As String, ByVal OPStock As Decimal, ByVal OpDamageStk As Decimal, ByVal ExCompID As Integer, ByVal IName As String, ByVal ICode As String)
        On Error GoTo err_gg

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Dim StkMyCon As String
        StkMyCon = GeneralSetting.StockConStr

        Dim SaveRowCount As Integer
        Dim ItmCom As SqlCommand
        Dim ItmConn As New SqlConnection(MyCon)
        ItmConn.Open()

        ItmCom = New SqlCommand
        ItmCom.Connection = ItmConn

        Dim ItmTrans As SqlTransaction = ItmConn.BeginTransaction
        ItmCom.Transaction = ItmTrans

        ' The stock connection and its transaction are opened even when IsSingleStkSystem is
        ' False; in that case the stock transaction commits with nothing in it.
        Dim ItmStkCon As New SqlConnection(StkMyCon)
        ItmStkCon.Open()

        Dim ItmStkCom As New SqlCommand
        ItmStkCom.Connection = ItmStkCon

        Dim ItmStkTrans As SqlTransaction = ItmStkCon.BeginTransaction
        ItmStkCom.Transaction = ItmStkTrans

        ItmCom.CommandText = "UPDATE itemmasteryear SET opstock=@OpStock, opdamagestock=@OpDamageStk WHERE itemid=@ItemID and compid=@CompID and year=@Year"
        ItmCom.Parameters.AddWithValue("@OpStock", OPStock)
        ItmCom.Parameters.AddWithValue("@OpDamageStk", OpDamageStk)
        ItmCom.Parameters.AddWithValue("@ItemID", ItemID)
        ItmCom.Parameters.AddWithValue("@CompID", ExCompID)
        ItmCom.Parameters.AddWithValue("@Year", If(NewYear, ""))
        SaveRowCount = ItmCom.ExecuteNonQuery

        If SaveRowCount = 0 Then
            ItmCom.CommandText = "INSERT INTO [dbo].[ItemMasteryear] ([itemid], [year], [opstock], [opdamagestock], [compid])VALUES (@ItemID, @Year, @OpStock, @OpDamageStk, @CompID);"
            ItmCom.ExecuteNonQuery()
        End If

        If IsSingleStkSystem = True Then
            ItmStkCom.CommandText = "UPDATE itemmastyear SET opstock=@OpStock WHERE compid=@CompID and itemname=@IName and itemcode=@ICode and year=@Year"
            ItmStkCom.Parameters.AddWithValue("@OpStock", OPStock)
            ItmStkCom.Parameters.AddWithValue("@CompID", ExCompID)
            ItmStkCom.Parameters.AddWithValue("@IName", If(IName, ""))
            ItmStkCom.Parameters.AddWithValue("@ICode", If(ICode, ""))
            ItmStkCom.Parameters.AddWithValue("@Year", If(NewYear, ""))
            SaveRowCount = ItmStkCom.ExecuteNonQuery

            If SaveRowCount = 0 Then
                ItmStkCom.CommandText = "INSERT INTO [dbo].[itemmastyear] ([year], [opstock], [compid], [itemname], [itemcode], [compname])VALUES (@Year, @OpStock, @CompID, @IName, @ICode, @CompName);"
                ' @CompName is attached only on the insert path, because the update statement does
                ' not use it.
                ItmStkCom.Parameters.AddWithValue("@CompName", If(GeneralSetting.MyCompanyName, ""))
                ItmStkCom.ExecuteNonQuery()
            End If
        End If

        ItmTrans.Commit()
        ItmStkTrans.Commit()
        ItmTrans = Nothing
        ItmCom = Nothing
        ItmConn.Close()
        ItmConn.Dispose()

        ItmStkTrans = Nothing
        ItmStkCom = Nothing
        ItmStkCon.Close()
        ItmStkCon.Dispose()

        Exit Sub
err_gg: 'if error then rollback and save nothing
        ' Both transactions are rolled back, so an error on either database leaves neither the
        ' main nor the stock change for this item.
        If ItmTrans IsNot Nothing Then ItmTrans.Rollback()
        If ItmStkTrans IsNot Nothing Then ItmStkTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If ItmConn IsNot Nothing Then ItmConn.Dispose()
        If ItmStkCon IsNot Nothing Then ItmStkCon.Dispose()
    End Sub

    ''' <summary>
    ''' Picks the company's latest finyear row. Year text has the form "start-end", so a descending
    ''' text sort is chronological for four-digit years. From the end date's year Y it derives the
    ''' new year label "Y-Y+1", with start 01/04/Y and end 31/03/Y+1 as day-first text. With no
    ''' rows, the labels keep their current text.
    ''' </summary>
    Private Sub FindLastAcYearOfCompany()
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using acCon As New SqlConnection(MyCon)
            acCon.Open()

            Dim acCmd As New SqlCommand("SELECT TOP 1 year, yearendto FROM finyear where compid=" & MyCompanyID & " ORDER BY year DESC", acCon)
            Dim acRdr As SqlDataReader = acCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With acRdr
                If .HasRows = True Then
                    .Read()
                    LabelControl6.Text = acRdr("year")
                    ' In VB + binds tighter than &, so Year(...) + 1 is added as a number before
                    ' the pieces are joined.
                    LabelControl8.Text = Year(acRdr("yearendto")) & "-" & Year(acRdr("yearendto")) + 1
                    LabelControl19.Text = "01/04/" & Year(acRdr("yearendto"))
                    LabelControl20.Text = "31/03/" & Year(acRdr("yearendto")) + 1
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Lists every finyear of the company in ascending order, except the latest one.
    ''' </summary>
    Private Sub LoadExistingCompYears()
        Me.ComboBoxEdit1.Properties.Items.Clear()
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using acCon As New SqlConnection(MyCon)
            acCon.Open()

            Dim acCmd As New SqlCommand("SELECT year FROM finyear WHERE compid=" & MyCompanyID & " ORDER BY year", acCon)
            Dim acRdr As SqlDataReader = acCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With acRdr
                If .HasRows = True Then
                    Do While .Read
                        Me.ComboBoxEdit1.Properties.Items.Add(acRdr("year"))
                    Loop
                End If
            End With
            ' Removing the latest year leaves only years that can have a following year.
            ' SimpleButton2 re-posts into that following year.
            Me.ComboBoxEdit1.Properties.Items.Remove(LabelControl6.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Derives the following year from the selection and enables SimpleButton2 only if that year
    ''' exists in finyear. It then shows the selected year's start and end dates, which
    ''' SimpleButton2 relies on.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim MySelYear As String
        ' Adds 1 to the first four and last four characters, so a selection A-B becomes
        ' (A+1)-(B+1). CInt throws if those characters are not digits.
        MySelYear = CInt(Microsoft.VisualBasic.Left(Me.ComboBoxEdit1.Text, 4)) + 1 & "-" & CInt(Microsoft.VisualBasic.Right(Me.ComboBoxEdit1.Text, 4)) + 1

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using acCon As New SqlConnection(MyCon)
            acCon.Open()

            Dim acCmd As New SqlCommand("SELECT * FROM finyear WHERE compid=@CompID and year=@Year", acCon)
            acCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            acCmd.Parameters.AddWithValue("@Year", MySelYear)
            Dim acRdr As SqlDataReader = acCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With acRdr
                If .HasRows = True Then
                    .Read()
                    LabelControl15.Text = MySelYear
                    SimpleButton2.Enabled = True
                Else
                    msg("NEXT FINANCIAL YEAR NOT FOUND..!!", "YEAR NOT FOUND..!!")
                    SimpleButton2.Enabled = False
                End If
            End With

            ' Closing the reader closed acCon through CloseConnection, so the connection is
            ' reopened for the second lookup.
            acRdr.Close()
            acCon.Open()
            acCmd = New SqlCommand("SELECT * FROM finyear WHERE compid=@CompID and year=@Year", acCon)
            acCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            acCmd.Parameters.AddWithValue("@Year", ComboBoxEdit1.Text)
            acRdr = acCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With acRdr
                If .HasRows = True Then
                    .Read()
                    ' LabelControl12 later becomes SimpleButton2's cutoff date through CDate, so
                    ' the CSDateFormat text must parse back under the current culture.
                    LabelControl11.Text = Format(acRdr("yearstartfrom"), CSDateFormat)
                    LabelControl12.Text = Format(acRdr("yearendto"), CSDateFormat)
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Re-posts opening figures into the existing year in LabelControl15 from the year chosen in
    ''' ComboBoxEdit1. It uses the same steps as SimpleButton1 but creates no finyear row and uses
    ''' the selected year's end date as the cutoff. It requires the RModify right rather than RSave.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If IsDemo = True Then
            Exit Sub
        End If
        If HaveRight(Me.Name, "RModify") = False Then 'not have edit right
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        If UnderTransfer = True Then
            Exit Sub
        End If
        UnderTransfer = True
        PostingFailed = False
        Try
        Me.Label2.Visible = True
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using LedCon As New SqlConnection(MyCon)
            LedCon.Open()

            Dim LedQuery As String = ""
            LedQuery = "SELECT LedgerMastYear.LedgerID, LedgerMastYear.Year, LedgerMastYear.DrCr, LedgerMastYear.CompID, ledgermast.ledgername, LedgerMastYear.OpBalance FROM LedgerMastYear INNER JOIN LedgerMast ON LedgerMastYear.LedgerID = LedgerMast.LedgerID WHERE ledgermast.compid=@CompID and (LedgerMastYear.Year = @Year)"
            Dim LedCmd As New SqlCommand(LedQuery, LedCon)
            LedCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            LedCmd.Parameters.AddWithValue("@Year", ComboBoxEdit1.Text)
            Dim LedRdr As SqlDataReader = LedCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With LedRdr
                If .HasRows = True Then
                    Do While .Read
                        If Me.RadioGroup1.SelectedIndex = 0 Then
                            Me.Label2.Text = "Updating " & LedRdr("ledgername") & " Details..."
                            My.Application.DoEvents()
                            ' The cutoff is the selected year's end date parsed from
                            ' LabelControl12, and the source year is the combo text rather than
                            ' CurAcYear.
                            Dim LedBalances As Dictionary(Of Decimal, String) = CurLedBalance(LedRdr("ledgerid"), CDate(LabelControl12.Text), ComboBoxEdit1.Text)
                            For Each ThisBalance As KeyValuePair(Of Decimal, String) In LedBalances
                                Me.Label1.Text = "Posting " & LedRdr("ledgername") & " Details..."
                                My.Application.DoEvents()
                                ' The group check uses the selected year's ledger row, so a ledger
                                ' regrouped in a later year is judged by its grouping in the
                                ' source year.
                                If IsPLGroup(LedRdr("LedgerId"), ComboBoxEdit1.Text) = False Then
                                    'Below coding will use to update ledger balance
                                    Call SaveNewLedgers(2, LedRdr("ledgerid"), LabelControl15.Text, ThisBalance.Key, ThisBalance.Value, MyCompanyID)
                                Else
                                    Call SaveNewLedgers(2, LedRdr("ledgerid"), LabelControl15.Text, 0, ThisBalance.Value, MyCompanyID)
                                End If
                            Next
                        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                            Me.Label2.Text = "Updating " & LedRdr("ledgername") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewLedgers(2, LedRdr("ledgerid"), LabelControl15.Text, 0, LedRdr("drcr"), MyCompanyID)
                        End If
                    Loop
                End If
            End With

            Me.Label2.Text = "Updating DAMAGE STOCK Details..."
            My.Application.DoEvents()
            UpdateDamageStock()

            Dim ItmQry As String = ""
            ItmQry = "SELECT itemmaster.itemname, ItemMasterYear.ItemID, ItemMasterYear.Year, ItemMasterYear.OpStock, ItemMasterYear.OpDamageStock, ItemMasterYear.CompID, ItemMaster.CurDamageStock, itemmaster.itemcode FROM ItemMasterYear INNER JOIN ItemMaster ON ItemMasterYear.ItemID = ItemMaster.ItemID WHERE ItemMasterYear.CompID =@CompID AND ItemMasterYear.Year =@Year"
            ' Closing the reader also closes LedCon, so the connection is reopened before the item
            ' command runs on it.
            LedRdr.Close()
            LedCon.Open()
            Dim ItmCmd As New SqlCommand(ItmQry, LedCon)
            ItmCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ItmCmd.Parameters.AddWithValue("@Year", ComboBoxEdit1.Text)
            Dim ItmRdr As SqlDataReader = ItmCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With ItmRdr
                If .HasRows = True Then
                    Do While .Read
                        If Me.RadioGroup2.SelectedIndex = 0 Then
                            Me.Label2.Text = "Updating " & ItmRdr("itemname") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewItems(2, ItmRdr("itemid"), LabelControl15.Text, GetFinalStock(ItmRdr("itemid"), ItmRdr("itemname"), CDate(LabelControl12.Text)), ItmRdr("curdamagestock"), MyCompanyID, ItmRdr("itemname"), ItmRdr("itemcode"))
                        ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                            Me.Label2.Text = "Updating " & ItmRdr("itemname") & " Details..."
                            My.Application.DoEvents()
                            Call SaveNewItems(2, ItmRdr("itemid"), LabelControl15.Text, 0, ItmRdr("curdamagestock"), MyCompanyID, ItmRdr("itemname"), ItmRdr("itemcode"))
                        End If
                    Loop
                End If
            End With

            'update cash ledger 
            Call UpDateCashLedger(LabelControl15.Text, FindCashLedgerID)

            'update opening stock amt
            Call UpdateOpeningStockAmt(LabelControl15.Text, FindOpStockLedgerID, FindBSClStockLedgerID, FindBSClStockLedgerAmount(FindBSClStockLedgerID, LabelControl15.Text))

            ' Reports the outcome with one If/Else and no early exit; the Finally block still
            ' clears UnderTransfer afterwards.
            If PostingFailed = True Then
                Me.Label2.Text = "POSTING NOT COMPLETED...!!"
                msg("EXISTING ACCOUNTING YEAR NOT FULLY UPDATED..!!", "ERROR..!!")
            Else
                Me.Label2.Text = "POSTING SUCCESSFULLY COMPLETED...!!"

                msg("EXISTING ACCOUNTING YEAR SUCCESSFULLY UPDATED..!!", "SUCCESS..!!")
                Me.SimpleButton2.Enabled = False
            End If
        End Using
        Finally
            UnderTransfer = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the ledger's group has the primary group "Profit &amp; Loss Account"
    ''' for that year, and only the first row is examined. With no row, the function reaches its end
    ''' and returns the Boolean default False.
    ''' </summary>
    Private Function IsPLGroup(ByVal ExLedgerID As Integer, ByVal ExYear As String) As Boolean
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using acCon As New SqlConnection(MyCon)
            acCon.Open()

            Dim acCmd As New SqlCommand("Select GrpMast.PrimaryGrp FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (LedgerMastYear.LedgerID =@LedgerID) AND (LedgerMastYear.Year =@Year)", acCon)
            acCmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            acCmd.Parameters.AddWithValue("@Year", If(ExYear, ""))
            Dim acRdr As SqlDataReader = acCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With acRdr
                If .HasRows = True Then
                    .Read()
                    If acRdr("primarygrp") = "Profit & Loss Account" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Delegates to the toolbar refresh, so the same guard against rebuilding during a run applies.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns the ID of the alphabetically first ledger in the company's 'Cash on Hand' sub-group,
    ''' or 0 when there is none; a 0 makes UpDateCashLedger target ledger ID 0.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim CashLedgerID As Integer = 0
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using acCon As New SqlConnection(MyCon)
            acCon.Open()

            Dim acCmd As New SqlCommand(("SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.CompID = " & MyCompanyID & " ORDER BY LedgerMast.LedgerName"), acCon)
            Dim acRdr As SqlDataReader = acCmd.ExecuteReader()

            If acRdr.HasRows = True Then
                acRdr.Read()
                With acRdr
                    CashLedgerID = .Item("ledgerid")
                End With
            End If
        End Using

        Return CashLedgerID
    End Function

    ''' <summary>
    ''' Sets the cash ledger's side to Dr in the given year, in its own transaction, without
    ''' changing the balance. On failure it rolls back and sets PostingFailed.
    ''' </summary>
    Private Sub UpDateCashLedger(ByVal ExYEar As String, ByVal CashLedgerID As Integer)
        On Error GoTo err_gg

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Dim LedCom As SqlCommand
        Dim LedConn As New SqlConnection(MyCon)
        LedConn.Open()

        LedCom = New SqlCommand
        LedCom.Connection = LedConn

        Dim LedTrans As SqlTransaction = LedConn.BeginTransaction
        LedCom.Transaction = LedTrans

        LedCom.CommandText = "UPDATE ledgermastyear SET drcr='Dr' WHERE compid=@CompID and year=@Year and ledgerid=@LedgerID"
        LedCom.Parameters.AddWithValue("@CompID", MyCompanyID)
        LedCom.Parameters.AddWithValue("@Year", If(ExYEar, ""))
        LedCom.Parameters.AddWithValue("@LedgerID", CashLedgerID)
        LedCom.ExecuteNonQuery()

        LedTrans.Commit()
        LedTrans = Nothing
        LedCom = Nothing
        LedConn.Close()
        LedConn.Dispose()

        Exit Sub
err_gg:     'if error then rollback and save nothing
        If LedTrans IsNot Nothing Then LedTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If LedConn IsNot Nothing Then LedConn.Dispose()
        PostingFailed = True
    End Sub

    ''' <summary>
    ''' Returns the alphabetically first ledger in the company's 'Opening Stock' sub-group, or 0
    ''' when none exists.
    ''' </summary>
    Private Function FindOpStockLedgerID() As Integer
        Dim OpStkLedgerID As Integer = 0
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using OpstkCon As New SqlConnection(MyCon)
            OpstkCon.Open()

            Dim OpstkCmd As New SqlCommand(("SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Opening Stock')) AND LedgerMast.CompID = " & MyCompanyID & " ORDER BY LedgerMast.LedgerName"), OpstkCon)
            Dim OpstkRdr As SqlDataReader = OpstkCmd.ExecuteReader()

            If OpstkRdr.HasRows = True Then
                OpstkRdr.Read()
                With OpstkRdr
                    OpStkLedgerID = .Item("ledgerid")
                End With
            End If
        End Using

        Return OpStkLedgerID
    End Function

    ''' <summary>
    ''' Returns the alphabetically first ledger in the company's 'Closing Stock (Assets)' sub-group,
    ''' or 0 when none exists.
    ''' </summary>
    Private Function FindBSClStockLedgerID() As Integer
        Dim ClsStkLedgerID As Integer = 0
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using ClsstkCon As New SqlConnection(MyCon)
            ClsstkCon.Open()

            Dim ClsstkCmd As New SqlCommand(("SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Closing Stock (Assets)')) AND LedgerMast.CompID = " & MyCompanyID & " ORDER BY LedgerMast.LedgerName"), ClsstkCon)
            Dim ClsstkRdr As SqlDataReader = ClsstkCmd.ExecuteReader()

            If ClsstkRdr.HasRows = True Then
                ClsstkRdr.Read()
                With ClsstkRdr
                    ClsStkLedgerID = .Item("ledgerid")
                End With
            End If
        End Using

        Return ClsStkLedgerID
    End Function

    ''' <summary>
    ''' Reads that ledger's opening balance in the target year, as the ledger loop just wrote it,
    ''' and returns 0 when the row is missing.
    ''' </summary>
    Private Function FindBSClStockLedgerAmount(ByVal ExLedgerID As Integer, ByVal ExYear As String) As Decimal
        Dim ClsStkAmt As Decimal = 0
        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")

        Using ClsstkCon As New SqlConnection(MyCon)
            ClsstkCon.Open()

            Dim ClsstkCmd As New SqlCommand(("SELECT opbalance FROM LedgerMastyear WHERE ledgerid=@LedgerID and LedgerMastYear.Year=@Year and LedgerMastYear.CompID = @CompID"), ClsstkCon)
            ClsstkCmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            ClsstkCmd.Parameters.AddWithValue("@Year", If(ExYear, ""))
            ClsstkCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim ClsstkRdr As SqlDataReader = ClsstkCmd.ExecuteReader()

            If ClsstkRdr.HasRows = True Then
                ClsstkRdr.Read()
                With ClsstkRdr
                    ClsStkAmt = .Item("opbalance")
                End With
            End If
        End Using

        Return ClsStkAmt
    End Function
    ''' <summary>
    ''' In one transaction, moves the closing-stock amount into the opening-stock ledger as a Dr
    ''' opening balance, then zeroes the closing-stock ledger for the same year. The amount is
    ''' evaluated as an argument before this method runs, so zeroing the closing-stock row cannot
    ''' change it.
    ''' </summary>
    Private Sub UpdateOpeningStockAmt(ByVal ExYEar As String, ByVal OpStkID As Integer, ByVal ClsStkID As Integer, ByVal StockAmt As Decimal)
        On Error GoTo err_gg

        Dim MyCon As String
        MyCon = ConfigurationManager.AppSettings("MyConnectionString")
        Dim LedCom As SqlCommand
        Dim LedConn As New SqlConnection(MyCon)
        LedConn.Open()

        LedCom = New SqlCommand
        LedCom.Connection = LedConn

        Dim LedTrans As SqlTransaction = LedConn.BeginTransaction
        LedCom.Transaction = LedTrans

        LedCom.CommandText = "UPDATE ledgermastyear SET ismodified='True', drcr='Dr', opbalance=@StockAmt WHERE compid=@CompID and ledgerid=@OpStkID and year=@Year"
        LedCom.Parameters.AddWithValue("@StockAmt", StockAmt)
        LedCom.Parameters.AddWithValue("@CompID", MyCompanyID)
        LedCom.Parameters.AddWithValue("@OpStkID", OpStkID)
        LedCom.Parameters.AddWithValue("@Year", If(ExYEar, ""))
        LedCom.ExecuteNonQuery()

        ' The command is reused, so @CompID and @Year from the first update still apply, and only
        ' @ClsStkID is added. The earlier @StockAmt and @OpStkID stay attached but are not
        ' referenced here.
        LedCom.CommandText = "UPDATE ledgermastyear SET ismodified='True', drcr='Dr', opbalance='0' WHERE compid=@CompID and ledgerid=@ClsStkID and year=@Year"
        LedCom.Parameters.AddWithValue("@ClsStkID", ClsStkID)
        LedCom.ExecuteNonQuery()

        LedTrans.Commit()
        LedTrans = Nothing
        LedCom = Nothing
        LedConn.Close()
        LedConn.Dispose()

        Exit Sub
err_gg:     'if error then rollback and save nothing
        ' A failure in either update rolls back both, so the opening-stock and closing-stock
        ' ledgers never end up half moved.
        If LedTrans IsNot Nothing Then LedTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If LedConn IsNot Nothing Then LedConn.Dispose()
        PostingFailed = True
    End Sub
End Class
