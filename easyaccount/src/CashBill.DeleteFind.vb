' Deletes and reloads a sales cash bill on the CashBill form, and fills its sales-ledger list.
' Deletion removes the bill's detail, sub and main rows and its ledger postings in one transaction
' on the sales database, and its stock movement in a second transaction on the stock database,
' committing both only after every statement has run. Loading looks up a bill by the number typed
' in TextEdit26, stores its keys in form fields such as SalesBillID, CustomerID, ExRefNo,
' ExTransRefNumber, ExJournalNumber and IsPaid, and fills the header controls and both grids. The
' delete handler reads those fields, so a bill must be loaded by the lookup before it can be
' deleted.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then deletes the loaded bill. Any runtime error jumps to Result,
    ''' which rolls back whichever transactions are still set, disposes both connections and shows
    ''' the error number and description.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo Result

        Dim Delans As Integer
        Delans = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Delans = vbNo Then Exit Sub

        Dim StockConStr = GeneralSetting.StockConStr
        Dim conto As SqlClient.SqlConnection
        Dim comto As SqlClient.SqlCommand

        Dim StockTransaction As SqlClient.SqlTransaction
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SaleConnection As SqlClient.SqlConnection
        Dim SaleCommand As SqlClient.SqlCommand
        Dim SaleTransaction As SqlClient.SqlTransaction

        ' Both connections are opened and their transactions begun before the rights check, so the
        ' early exit below disposes the connections instead of leaving them open.
        SaleConnection = New SqlClient.SqlConnection(ConnectionString)
        SaleConnection.Open()
        SaleCommand = New SqlClient.SqlCommand
        SaleCommand.Connection = SaleConnection
        SaleTransaction = SaleConnection.BeginTransaction()
        SaleCommand.Transaction = SaleTransaction

        conto = New SqlClient.SqlConnection(StockConStr)
        conto.Open()
        comto = New SqlClient.SqlCommand
        comto.Connection = conto
        StockTransaction = conto.BeginTransaction()
        comto.Transaction = StockTransaction

        ' Only an unpaid bill is deleted. For a paid bill no statement runs, the two empty
        ' transactions are still committed, no success message appears, and ToolStripButton1 is
        ' still clicked.
        If IsPaid = False Then

            If Not GeneralSetting.HaveRight(Me.Name, "RDelete") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                SaleConnection.Dispose()
                conto.Dispose()
                Exit Sub
            End If

            ' The parameters are added once and shared by every statement run on SaleCommand
            ' below; each statement uses only the ones it names.
            SaleCommand.Parameters.AddWithValue("@SalesBillID", SalesBillID)
            SaleCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
            SaleCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            SaleCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            SaleCommand.Parameters.AddWithValue("@IsOtherBill", IsDummyBill)
            SaleCommand.Parameters.AddWithValue("@TransRefNo", ExTransRefNumber)
            ' ExRefNo falls back to DBNull when it is Nothing; with a NULL @RefNo the "Refno =
            ' @RefNo" conditions match no row.
            SaleCommand.Parameters.AddWithValue("@RefNo", If(CObj(ExRefNo), DBNull.Value))
            SaleCommand.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            SaleCommand.Parameters.AddWithValue("@JournalNo", ExJournalNumber)

            ' Rows go in the order detail, sub, main, so the main row is removed last. The sub-row
            ' delete is the only one not filtered by CustomerID.
            SaleCommand.CommandText = "DELETE from Salesbilldetail WHERE Salesbillid=@SalesBillID and CustomerID=@CustomerID and compid=@CompID and year=@Year"
            SaleCommand.ExecuteNonQuery()
            SaleCommand.CommandText = "DELETE from Salesbillsub WHERE Salesbillid=@SalesBillID and compid=@CompID and year=@Year"
            SaleCommand.ExecuteNonQuery()
            SaleCommand.CommandText = "DELETE from Salesbillmain WHERE isotherbill=@IsOtherBill and Salesbillid=@SalesBillID and CustomerID=@CustomerID and compid=@CompID and year=@Year"
            SaleCommand.ExecuteNonQuery()

            ' For non-dummy bills, every ledger touched by the bill's Sales postings is flagged
            ' IsModified first, then those postings are deleted. The flag must come first because
            ' it finds the ledgers through the same TransData rows the delete removes.
            If IsDummyBill = False Then
                'Set As Modified For LedgerMastYear
                SaleCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID" & _
                " WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = @TransRefNo)" & _
                " AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
                SaleCommand.ExecuteNonQuery()
                SaleCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' AND (TransData.Refno = @RefNo)" & _
                " and entryrefno=@TransRefNo and vouchername=@VoucherName and vouchertype='Sales' and compid=@CompID and year=@Year"
                SaleCommand.ExecuteNonQuery()
            End If

            ' When ExJournalNumber is positive, Journal rows with that entry number and the bill's
            ' Refno are also deleted, whether or not the bill is a dummy.
            If ExJournalNumber > 0 Then
                SaleCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' AND (TransData.Refno = @RefNo)" & _
          " and entryrefno=@JournalNo and vouchername='Journal' and vouchertype='Journal' and compid=@CompID and year=@Year"
                SaleCommand.ExecuteNonQuery()
            End If

            ' Stock rows are removed only when the single-stock setting is on, matched by company
            ' name as well as company ID, inside the stock connection's own transaction.
            If GeneralSetting.IsSingleStkSystem = True Then
                comto.Parameters.AddWithValue("@CompName", If(GeneralSetting.MyCompanyName, ""))
                comto.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                comto.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                comto.Parameters.AddWithValue("@SalesBillID", SalesBillID)
                comto.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=@CompID and year=@Year and transtype='Sales Bill' and transid=@SalesBillID"
                comto.ExecuteNonQuery()
            End If

        End If

        ' Sales commits before stock. SaleTransaction is cleared right away so that, if the stock
        ' commit then fails, the error handler skips rolling back the already committed sales
        ' transaction.
        SaleTransaction.Commit()
        SaleTransaction = Nothing
        StockTransaction.Commit()
        If IsPaid = False Then MsgBox("Deleted Successfully..!!")
        SaleCommand = Nothing
        SaleConnection.Close()
        SaleConnection.Dispose()
        ' Clearing StockTransaction after its commit keeps the error handler from rolling it back
        ' if a later close fails.
        StockTransaction = Nothing
        comto = Nothing
        conto.Close()
        conto.Dispose()

        ' Raises ToolStripButton1's Click so its handler runs once both connections are closed.
        ToolStripButton1.PerformClick()

        Exit Sub
Result:
        ' Only transactions still set are rolled back; one cleared after its commit is skipped.
        If SaleTransaction IsNot Nothing Then SaleTransaction.Rollback()
        If StockTransaction IsNot Nothing Then StockTransaction.Rollback()
        If SaleConnection IsNot Nothing Then SaleConnection.Dispose()
        If conto IsNot Nothing Then conto.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


    ''' <summary>
    ''' Disposes the form, which also closes it, then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' On Enter or Tab, looks up the bill whose number is in TextEdit26 within the current company,
    ''' year and dummy-bill mode, and loads it into the form's fields, controls and grids.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SALES BILL NUMBER..!!", vbInformation + vbOKOnly, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' Val reads leading digits only, so "12a" gives 12 and is accepted, while "a12" gives
            ' 0 and is rejected with the same status text, timer and message as a blank entry.
            If Val(TextEdit26.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SALES BILL NUMBER..!!", vbInformation + vbOKOnly, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If

            Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlClient.SqlConnection(ConnectionString)
                MyCon.Open()

                Dim reader As SqlClient.SqlDataReader
                Dim MySQLQuery As String = ""
                ' With SeparateCashBillNo set, only rows whose creditcash is 'Cash Bill' match;
                ' otherwise any bill with that number in the same dummy mode matches.
                If SeparateCashBillNo = False Then
                    MySQLQuery = "SELECT * FROM Salesbillmain WHERE isotherbill=@IsOtherBill and Salesbillrefno=@RefNo and CompID =@CompID and  year=@Year"
                Else
                    MySQLQuery = "SELECT * FROM Salesbillmain WHERE creditcash='Cash Bill' and isotherbill=@IsOtherBill and Salesbillrefno=@RefNo and CompID =@CompID and  year=@Year"
                End If
                Dim SqlCom As New SqlClient.SqlCommand(MySQLQuery, MyCon)
                SqlCom.Parameters.AddWithValue("@IsOtherBill", IsDummyBill)
                SqlCom.Parameters.AddWithValue("@RefNo", Val(TextEdit26.Text))
                SqlCom.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                SqlCom.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                reader = SqlCom.ExecuteReader
                ' Only the first matching row is read.
                If reader.HasRows = True Then
                    reader.Read()
                    DateEdit1.Focus()

                    ' DataLoad stays True while the controls are filled and is set back to False
                    ' after both grids are loaded.
                    DataLoad = True

                    With reader
                        IsDummyBill = .Item("isotherbill")
                        TransID = .Item("transid")

                        ' ExRefNo, ExTransRefNumber, SalesBillID, CustomerID and ExJournalNumber
                        ' read here are the keys the delete handler filters on.
                        ExRefNo = .Item("salesbillrefno")
                        ExTransRefNumber = .Item("transrefno")

                        ' TextEdit26 is disabled once a bill is loaded, so its number cannot be
                        ' edited.
                        TextEdit26.Enabled = False
                        SalesBillID = .Item("Salesbillid")
                        DateEdit1.DateTime = .Item("Salesdate")
                        ' Shows the total sales for the month of the bill date, in the general
                        ' decimal format.
                        LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                        CustomerID = .Item("CustomerID")

                        CashLedgerID = .Item("cashledgerid")
                        CashLedgerName = .Item("cashledgername")

                        TextEdit2.Text = .Item("Customername")

                        'Address
                        Dim MCom As New SqlClient.SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@PartyID", MyCon)
                        ' The customer's address, price group and discount type come from
                        ' partymast by CustomerID.
                        MCom.Parameters.AddWithValue("@PartyID", CustomerID)
                        Dim MReader As SqlClient.SqlDataReader
                        ' CommandBehavior.CloseConnection ties MyCon's closing to this reader
                        ' being closed.
                        MReader = MCom.ExecuteReader(CommandBehavior.CloseConnection)
                        If MReader.HasRows = True Then
                            MReader.Read()
                            TextEdit3.Text = MReader.Item("street")
                            TextEdit4.Text = MReader.Item("area")
                            TextEdit5.Text = MReader.Item("place")
                            TextEdit6.Text = MReader.Item("pincode")
                            DisType = MReader.Item("distype")
                            PriceGrp = MReader.Item("pricegroup")
                        Else
                            TextEdit3.Text = .Item("street")
                            TextEdit4.Text = .Item("area")
                            TextEdit5.Text = .Item("place")
                            TextEdit6.Text = .Item("pincode")
                        End If

                        ' ShowBalOnEntryDate selects the date used for the cash ledger's balance:
                        ' the bill date, or CSToDate otherwise. The loop leaves the label holding
                        ' the last dictionary entry, written as the formatted amount, a space,
                        ' then its text.
                        If ShowBalOnEntryDate = True Then
                            Dim CBal As Dictionary(Of Decimal, String)
                            CBal = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                            For Each C As KeyValuePair(Of Decimal, String) In CBal
                                LabelControl24.Text = Format(C.Key, CSGenDecNos) & " " & C.Value
                            Next
                        Else
                            Dim CBal As Dictionary(Of Decimal, String)
                            CBal = CurBalance.CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                            For Each C As KeyValuePair(Of Decimal, String) In CBal
                                LabelControl24.Text = Format(C.Key, CSGenDecNos) & " " & C.Value
                            Next
                        End If

                        ComboBoxEdit8.Text = .Item("Salesledger")
                        SalesLedgerID = .Item("Salesledgerid")

                        ComboBoxEdit11.Text = .Item("Salesvname")

                        ' Subtotal and bill amount are placed in their labels through
                        ' GetLabelAlign, using each label's own Left and Width.
                        Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                        Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))

                        TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                        ' IsPaid decides whether the delete handler actually removes anything for
                        ' this bill.
                        IsPaid = .Item("ispaymentrecd")

                        ComboBoxEdit19.Text = .Item("pricelistno")

                        TextEdit28.Text = .Item("remarks")
                        IsDummyBill = .Item("isotherbill")
                        ComboBoxEdit12.Text = .Item("agent")
                        AgentLedgerID = .Item("agentid")
                        TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                        TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)
                        ComboBoxEdit17.Text = .Item("agentcomledger")
                        AgentComLedgerID = .Item("agentcomledgerid")

                        ' ExJournalNumber is the entry number the delete handler uses to remove
                        ' the bill's Journal postings when it is positive.
                        ExJournalNumber = .Item("journalno")
                    End With

                    DataGridView1.Rows.Clear()
                    Call LoadSalesGridColsType()
                    Dim I As Integer = 0
                    Dim Mysql As String = "SELECT * FROM Salesbilldetail WHERE Salesbillid=@SalesBillID and Salesbillrefno=@RefNo and CompID =@CompID and  year=@Year order by slno"
                    Dim cmdp As New SqlClient.SqlCommand(Mysql, MyCon)
                    cmdp.Parameters.AddWithValue("@SalesBillID", SalesBillID)
                    cmdp.Parameters.AddWithValue("@RefNo", Val(TextEdit26.Text))
                    cmdp.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmdp.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                    Dim rdp As SqlClient.SqlDataReader
                    rdp = cmdp.ExecuteReader
                    If rdp.HasRows = True Then
                        Do While rdp.Read
                            With DataGridView1
                                .Rows.Add()
                                ' slnocol is set from the grid's RowCount when the row is added,
                                ' not from the stored slno.
                                .Item("slnocol", I).Value = .RowCount
                                .Item("itemcodecol", I).Value = rdp.Item("itemcode")
                                .Item("itemnamecol", I).Value = rdp.Item("itemname")
                                ' Quantities in the main unit keep the item's decimal places,
                                ' while any other unit shows whole numbers; for example qty 12
                                ' with decplace 3 shows "12.000" in the main unit and "12"
                                ' otherwise. The free quantity below follows the same rule.
                                If rdp.Item("qtyunit") = rdp.Item("mainunit") Then
                                    .Item("qtycol", I).Value = FormatNumber(rdp.Item("qty"), rdp.Item("decplace"))
                                Else
                                    .Item("qtycol", I).Value = FormatNumber(rdp.Item("qty"), 0)
                                End If
                                .Item("qtyunitcol", I).Value = rdp.Item("qtyunit")

                                If rdp.Item("qtyunit") = rdp.Item("mainunit") Then
                                    .Item("freecol", I).Value = FormatNumber(rdp.Item("free"), rdp.Item("decplace"))
                                Else
                                    .Item("freecol", I).Value = FormatNumber(rdp.Item("free"), 0)
                                End If

                                .Item("pricecol", I).Value = Format(rdp.Item("price"), CSGenDecNos)
                                .Item("priceunitcol", I).Value = rdp.Item("priceunit")
                                .Item("discol", I).Value = Format(rdp.Item("dis"), CSGenDecNos)
                                .Item("schemediscol", I).Value = Format(rdp.Item("sdis"), CSGenDecNos)
                                .Item("amountcol", I).Value = Format(rdp.Item("amount"), CSGenDecNos)
                                .Item("itemidcol", I).Value = rdp.Item("itemid")
                                .Item("mainunitcol", I).Value = rdp.Item("mainunit")
                                .Item("innerunitcol", I).Value = rdp.Item("innerunit")
                                .Item("unittypecol", I).Value = rdp.Item("unittype")
                                .Item("decplacecol", I).Value = rdp.Item("decplace")
                                .Item("unitnoscol", I).Value = rdp.Item("unitnos")
                                .Item("Salespercol", I).Value = rdp.Item("Salesper")
                                .Item("vatpercol", I).Value = rdp.Item("vatper")
                                .Item("dutytypecol", I).Value = rdp.Item("dutytype")
                                .Item("descriptioncol", I).Value = rdp.Item("description")
                                .Item("purpricecol", I).Value = rdp.Item("purprice")
                                .Item("godnamecol", I).Value = rdp.Item("godname")
                                .Item("godidcol", I).Value = rdp.Item("godid")
                                ' olditemidcol gets the same itemid as itemidcol, recording the
                                ' item as it was loaded.
                                .Item("olditemidcol", I).Value = rdp.Item("itemid")

                                I = I + 1
                            End With
                        Loop
                        ' No cell is left selected after loading.
                        DataGridView1.CurrentCell = Nothing
                    End If

                    'Load DataGridView2 Data
                    I = 0
                    ' DataLoadDGV2 is True only while the add/less grid is being filled.
                    DataLoadDGV2 = True
                    DataGridView2.Rows.Clear()
                    cmdp = New SqlClient.SqlCommand("SELECT * FROM Salesbillsub WHERE Salesbillid=@SalesBillID and Salesbillrefno=@RefNo and CompID =@CompID and  year=@Year order by slno", MyCon)
                    cmdp.Parameters.AddWithValue("@SalesBillID", SalesBillID)
                    cmdp.Parameters.AddWithValue("@RefNo", Val(TextEdit26.Text))
                    cmdp.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmdp.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                    rdp = cmdp.ExecuteReader
                    If rdp.HasRows = True Then
                        Do While rdp.Read
                            With DataGridView2
                                .Rows.Add()
                                .Item("addlesscol", I).Value = rdp.Item("addless")
                                .Item("detailscol", I).Value = rdp.Item("ledgername")
                                ' The amount cell's display format comes from
                                ' CurBalance.GridMask(2), and its value is formatted with
                                ' CSGenDecNos.
                                .Item("amountcol1", I).Style.Format = CurBalance.GridMask(2)
                                .Item("amountcol1", I).Value = Format(rdp.Item("amount"), CSGenDecNos)
                                .Item("ledgeridcol1", I).Value = rdp.Item("ledgerid")
                                .Item("taxtypecol", I).Value = rdp.Item("taxtype")
                                .Item("taxpercol", I).Value = rdp.Item("taxper")
                                ' CurrentCell moves to each new amount cell as rows are added and
                                ' is cleared after the loop.
                                DataGridView2.CurrentCell = .Item("amountcol1", I)
                                I = I + 1
                            End With
                        Loop
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoadDGV2 = False

                    ' Label2 is aligned again with fixed position values instead of its own Left
                    ' and Width.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)

                    DataLoad = False
                    DateEdit1.Focus()

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else

                    ' When no bill matches, the form's fields keep their current values and only
                    ' the focus and status indicators change.
                    DateEdit1.Focus()

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' On focus, reloads the sales ledgers for the current voucher name. For a new bill, where
    ''' SalesBillID is 0, it selects the first entry, then opens the list.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()
        If SalesBillID = 0 Then ComboBoxEdit8.SelectedIndex = 0
        Me.ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers in the 'Sales Account' subgroup for the current
    ''' company that have a LedgerMastYear row for the current year and that VTypeStru allows for
    ''' the voucher named in ComboBoxEdit11. Each item is a LedList built from the ledger name and
    ''' ID. The function always returns Nothing and is called only for this side effect.
    ''' </summary>
    Private Function LoadLedgers()
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlClient.SqlConnection(ConnectionString)
            MyCon.Open()
            Dim mysql As String
            mysql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID" & _
        " FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
        " INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName" & _
        " WHERE (GrpMast.SubGroup IN ('Sales Account')) AND (LedgerMast.Active = 'True')" & _
        " AND (LedgerMast.CompID = @CompID) AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = @VoucherName)" & _
        " AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim reader As SqlClient.SqlDataReader

            Dim SqlCom As New SqlClient.SqlCommand(mysql, MyCon)
            SqlCom.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            SqlCom.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            SqlCom.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            reader = SqlCom.ExecuteReader
            ' The list is cleared before reading, so it ends up empty when no ledger qualifies.
            ComboBoxEdit8.Properties.Items.Clear()
            If reader.HasRows = True Then
                Do While reader.Read

                    Me.ComboBoxEdit8.Properties.Items.Add(New LedList(reader("ledgername"), reader("ledgerid")))
                Loop
            End If
        End Using
        Return Nothing
    End Function

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        ' Enter or Tab moves focus from the sales ledger to ComboBoxEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub
End Class
