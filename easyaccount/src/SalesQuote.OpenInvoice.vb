' Handles proforma invoice records on the sales quote form: it loads one by its number into the
' form fields and two grids, deletes one from its three tables, fills the sales ledger list, and
' closes the form. Pressing Enter or Tab in TextEdit26 runs the load, which looks the record up by
' voucher name, number, company and year and stores its SalesBillID. Delete then matches rows by
' that SalesBillID together with the typed number, so it acts on a record only after a load has
' set the ID. The load keeps DGVLoad and DataLoadDGV2 True while the grids are being filled. The
' ledger combo's items are rebuilt from LoadLedgers each time it gains focus, and choosing an item
' sets SalesLedgerID.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Strings
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports easyaccount.ClsGridBase
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the loaded proforma invoice. The SalesProDetail, SalesProSub and SalesProMain
    ''' deletes run in one transaction on ACConn, so the handler at L0 rolls back any that ran if a
    ''' later step fails. A second transaction is also opened on StockConn and committed alongside
    ''' the first.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        ' HaveRight is checked against this form's name and the "RDelete" right, and a refusal
        ' exits before any connection is opened.
        If HaveRight(Me.Name, "RDelete") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If MyResult = MsgBoxResult.No Then Exit Sub
        '///////////
        Dim fname As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim StockConn As SqlConnection
        Dim StockTrans As SqlClient.SqlTransaction
        Dim StockCMD As SqlClient.SqlCommand = Nothing
        '///////////////
        Dim ACConn As SqlConnection = New SqlConnection(fname)
        ' On Error GoTo L0 is already active here, so a failed Open jumps to L0 while ACTrans is
        ' still Nothing and the rollback there is skipped.
        ACConn.Open()
        Dim ACTrans As SqlClient.SqlTransaction
        Dim ACCMD As SqlClient.SqlCommand = Nothing
        ACCMD = New SqlClient.SqlCommand
        ACCMD.Connection = ACConn
        ACTrans = ACConn.BeginTransaction
        ACCMD.Transaction = ACTrans
        '//////////////
        StockConn = New SqlConnection(StockConStr)
        StockConn.Open()
        StockCMD = New SqlClient.SqlCommand
        StockCMD.Connection = StockConn
        StockTrans = StockConn.BeginTransaction
        StockCMD.Transaction = StockTrans
        '///////////
        ACCMD.Parameters.AddWithValue("@billid", SalesBillID)
        ACCMD.Parameters.AddWithValue("@refno", Val(TextEdit26.Text))
        ACCMD.Parameters.AddWithValue("@compid", MyCompanyID)
        ACCMD.Parameters.AddWithValue("@year", CurAcYear)
        ' Detail rows are deleted first, then the sub rows, and the main row last, all filtered by
        ' the same bill id, number, company and year.
        ACCMD.CommandText = "DELETE from SalesProDetail WHERE Salesbillid=@billid and Salesbillrefno=@refno and compid=@compid and year=@year"
        ACCMD.ExecuteNonQuery()
        ACCMD.CommandText = "DELETE from SalesProSub WHERE Salesbillid=@billid and Salesbillrefno=@refno and compid=@compid and year=@year"
        ACCMD.ExecuteNonQuery()
        ACCMD.CommandText = "DELETE from SalesProMain WHERE Salesbillid=@billid and Salesbillrefno=@refno and compid=@compid and year=@year"
        ACCMD.ExecuteNonQuery()
        ' ACTrans is committed before StockTrans. If StockTrans then fails to commit, the account
        ' deletes are already permanent.
        ACTrans.Commit()
        StockTrans.Commit()
        MsgBox("Deleted Successfully..!!")
        ' These are cleared only after both commits. An error raised while closing therefore
        ' reaches L0 with ACTrans set to Nothing, and no rollback is attempted on a committed
        ' transaction.
        ACTrans = Nothing
        ACCMD = Nothing
        ACConn.Close()
        ACConn.Dispose()
        StockTrans = Nothing
        StockCMD = Nothing
        StockConn.Close()
        StockConn.Dispose()
        ' After a successful delete, this runs ToolStripButton1's click handler through
        ' PerformClick. The error path at L0 does not run it.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' This handler is reached from any failing line after On Error GoTo L0. It rolls back
        ' whichever transactions are still open, releases both connections, and then reports
        ' Err.Number and Err.Description.
        If ACTrans IsNot Nothing AndAlso ACTrans.Connection IsNot Nothing Then ACTrans.Rollback()
        ' A SqlTransaction that has already been committed or rolled back reports Connection as
        ' Nothing, so these tests skip transactions that finished before the error.
        If StockTrans IsNot Nothing AndAlso StockTrans.Connection IsNot Nothing Then StockTrans.Rollback()
        ' Disposing a SqlConnection also closes it, so no separate Close is needed on the error
        ' path.
        If ACConn IsNot Nothing Then ACConn.Dispose()
        If StockConn IsNot Nothing Then StockConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Runs ReleaseSalesDC, then ReleaseSalesBills, and only after both of them disposes the form.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ReleaseSalesDC()
        ReleaseSalesBills()
        Dispose()
    End Sub
    ''' <summary>
    ''' Loads a proforma invoice when Enter or Tab is pressed in the number box. Blank or
    ''' non-positive input only raises a message and keeps focus in the box. The lookup also depends
    ''' on ComboBoxEdit11 already holding the right voucher name.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type PROFORMA INVOICE NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PROFORMA INVOICE NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' Catches text that is not blank but has no leading number: Val("abc") is 0 and
            ' Val("-3") is -3, so both are rejected here.
            If Val(TextEdit26.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PROFORMA INVOICE NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PROFORMA INVOICE NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            Dim fname As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using Conn As SqlConnection = New SqlConnection(fname)
                Conn.Open()
                Dim sSql, isSQL As String
                Dim sCmd, iCmd As SqlCommand
                Dim sReader, iReader As SqlDataReader
                Dim I As Integer
                ' The main row is found by voucher name and number, not by bill id. SalesBillID is
                ' read from this row and then keys the detail and sub queries.
                sSql = "SELECT * FROM SalesProMain WHERE salesvname=@vname and Salesbillrefno=@refno and CompID =@compid and year=@year"
                sCmd = New SqlCommand(sSql, Conn)
                sCmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                sCmd.Parameters.AddWithValue("@refno", Val(TextEdit26.Text))
                sCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                sCmd.Parameters.AddWithValue("@year", CurAcYear)
                sReader = sCmd.ExecuteReader
                ' When no main row matches, only the focus and status bar change. The fields keep
                ' their values and TextEdit26 stays enabled.
                If sReader.HasRows = True Then
                    ' Only the first matching main row is read.
                    sReader.Read()
                    DateEdit1.Focus()
                    ' DGVLoad stays True until the grids are filled and is reset only at the end
                    ' of this found branch.
                    DGVLoad = True
                    With sReader
                        ' Disabling the number box fixes the key that the later queries and Delete
                        ' use.
                        TextEdit26.Enabled = False
                        SalesBillID = .Item("Salesbillid")
                        DateEdit1.DateTime = .Item("Salesdate")
                        LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                        CustomerID = .Item("CustomerID")
                        TextEdit2.Text = .Item("Customername")
                        LedgerID = .Item("ledgerid")
                        '//////////////Party Address ///////////////
                        Dim PAddCmd As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@partyid", Conn)
                        PAddCmd.Parameters.AddWithValue("@partyid", CustomerID)
                        ' This reader is opened while sReader is still open on the same Conn, and
                        ' the detail and sub readers later do the same. That works only when the
                        ' connection string enables Multiple Active Result Sets.
                        Dim PAddReader As SqlDataReader : PAddReader = PAddCmd.ExecuteReader(CommandBehavior.CloseConnection)
                        ' If the party is missing from partymast, the address comes from the
                        ' quote's own stored columns. DisType and PriceGrp then keep whatever
                        ' values they held before.
                        If PAddReader.HasRows = True Then
                            PAddReader.Read()
                            TextEdit3.Text = PAddReader.Item("street")
                            TextEdit4.Text = PAddReader.Item("area")
                            TextEdit5.Text = PAddReader.Item("place")
                            TextEdit6.Text = PAddReader.Item("pincode")
                            DisType = PAddReader.Item("distype")
                            PriceGrp = PAddReader.Item("pricegroup")
                        Else
                            TextEdit3.Text = .Item("street")
                            TextEdit4.Text = .Item("area")
                            TextEdit5.Text = .Item("place")
                            TextEdit6.Text = .Item("pincode")
                        End If
                        '/////////Cur Balance/////////
                        If ShowBalOnEntryDate = True Then
                            Dim Leds As Dictionary(Of Decimal, String)
                            Leds = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                            For Each x In Leds
                                Me.LabelControl24.Text = Format(x.Key, CSGenDecNos) & " " & x.Value
                            Next
                        Else
                            Dim Leds As Dictionary(Of Decimal, String)
                            Leds = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                            For Each x In Leds
                                Me.LabelControl24.Text = Format(x.Key, CSGenDecNos) & " " & x.Value
                            Next
                        End If
                        '///////////////
                        ComboBoxEdit8.Text = .Item("Salesledger")
                        SalesLedgerID = .Item("Salesledgerid")
                        ComboBoxEdit11.Text = .Item("SalesVName")
                        ComboBoxEdit19.Text = .Item("pricelistno")
                        TextEdit11.Text = .Item("podate")
                        TextEdit13.Text = .Item("dcdate")
                        ' Both totals are passed through GetLabelAlign together with each label's
                        ' current position and width.
                        Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, .Item("subtotal"))
                        Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, .Item("billamount"))
                        TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                        TextEdit1.Text = .Item("packingdetails")
                        ComboBoxEdit12.Text = .Item("agent")
                        AgentLedgerID = .Item("agentid")
                        TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                        TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)
                        BankID = .Item("bankid")
                        ComboBoxEdit18.Text = .Item("bankname")
                        AgentComLedgerID = .Item("agentcomledgerid")
                        ComboBoxEdit17.Text = .Item("agentcomledger")
                        'Purchase Company Name
                        If IsDBNull(.Item("pcompname")) = False Then
                            ComboBoxEdit13.Text = .Item("pcompname")
                        Else
                            ComboBoxEdit13.Text = ""
                        End If
                        If IsDBNull(.Item("pstreet")) = False Then
                            ComboBoxEdit14.Text = .Item("pstreet")
                        Else
                            ComboBoxEdit14.Text = ""
                        End If
                        If IsDBNull(.Item("parea")) = False Then
                            ComboBoxEdit15.Text = .Item("parea")
                        Else
                            ComboBoxEdit15.Text = ""
                        End If
                        If IsDBNull(.Item("pplace")) = False Then
                            ComboBoxEdit16.Text = .Item("pplace")
                        Else
                            ComboBoxEdit16.Text = ""
                        End If
                        TextEdit10.Text = .Item("manpo")
                        TextEdit27.Text = .Item("mandc")
                        TextEdit28.Text = .Item("remarks")
                        ' Format returns a string, and assigning it to DateTime converts it back
                        ' to a date. CSDateFormat must therefore produce text that the current
                        ' culture can parse.
                        DateEdit6.DateTime = Format(.Item("duedate"), CSDateFormat)
                        ComboBoxEdit20.Text = .Item("billdivision")
                        DateEdit2.DateTime = Format(.Item("rentalfromdate"), CSDateFormat)
                        DateEdit3.DateTime = Format(.Item("rentaltodate"), CSDateFormat)
                        ' The rental panel is shown only when the division text is exactly "Rental
                        ' Bill". The rental dates above are loaded in every case.
                        If ComboBoxEdit20.Text = "Rental Bill" Then
                            PanelControl1.Visible = True
                        Else
                            PanelControl1.Visible = False
                        End If
                    End With
                    'DGV1 Load
                    DataGridView1.Rows.Clear()
                    LoadSalesGridColsType()
                    I = 0
                    ' Detail rows are read in slno order, but slnocol is numbered from the grid's
                    ' RowCount after each Add, not from the stored slno.
                    sSql = "SELECT * FROM SalesProDetail WHERE Salesbillid=@billid and Salesbillrefno=@refno and CompID =@compid and year=@year order by slno"
                    sCmd = New SqlCommand(sSql, Conn)
                    sCmd.Parameters.AddWithValue("@billid", SalesBillID)
                    sCmd.Parameters.AddWithValue("@refno", Val(TextEdit26.Text))
                    sCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    sCmd.Parameters.AddWithValue("@year", CurAcYear)
                    sReader = sCmd.ExecuteReader
                    If sReader.HasRows = True Then
                        Do While sReader.Read
                            With DataGridView1
                                .Rows.Add()
                                .Item("slnocol", I).Value = .RowCount
                                .Item("itemcodecol", I).Value = sReader.Item("itemcode")
                                .Item("itemnamecol", I).Value = sReader.Item("itemname")
                                ' A quantity in the item's main unit is shown with decplace
                                ' digits, and any other unit with none. For example, qty 12.25
                                ' with decplace 2 shows "12.25" in the main unit and "12"
                                ' otherwise. Free quantity below follows the same rule.
                                If sReader.Item("qtyunit") = sReader.Item("mainunit") Then
                                    .Item("qtycol", I).Value = FormatNumber(sReader.Item("qty"), CInt(sReader.Item("decplace")))
                                Else
                                    .Item("qtycol", I).Value = FormatNumber(sReader.Item("qty"), 0)
                                End If
                                .Item("qtyunitcol", I).Value = sReader.Item("qtyunit")
                                If sReader.Item("qtyunit") = sReader.Item("mainunit") Then
                                    .Item("freecol", I).Value = FormatNumber(sReader.Item("free"), CInt(sReader.Item("decplace")))
                                Else
                                    .Item("freecol", I).Value = FormatNumber(sReader.Item("free"), 0)
                                End If
                                .Item("pricecol", I).Value = Format(sReader.Item("price"), CSGenDecNos)
                                .Item("priceunitcol", I).Value = sReader.Item("priceunit")
                                .Item("discol", I).Value = Format(sReader.Item("dis"), CSGenDecNos)
                                .Item("schemediscol", I).Value = Format(sReader.Item("sdis"), CSGenDecNos)
                                .Item("amountcol", I).Value = Format(sReader.Item("amount"), CSGenDecNos)
                                .Item("itemidcol", I).Value = sReader.Item("itemid")
                                .Item("mainunitcol", I).Value = sReader.Item("mainunit")
                                .Item("innerunitcol", I).Value = sReader.Item("innerunit")
                                .Item("unittypecol", I).Value = sReader.Item("unittype")
                                .Item("decplacecol", I).Value = sReader.Item("decplace")
                                .Item("unitnoscol", I).Value = sReader.Item("unitnos")
                                .Item("Salespercol", I).Value = sReader.Item("Salesper")
                                .Item("vatpercol", I).Value = sReader.Item("vatper")
                                .Item("dutytypecol", I).Value = sReader.Item("dutytype")
                                .Item("descriptioncol", I).Value = sReader.Item("description")
                                .Item("purpricecol", I).Value = sReader.Item("purprice")
                                ' itemid is stored a second time in olditemidcol, so the item id
                                ' as loaded stays available next to itemidcol.
                                .Item("olditemidcol", I).Value = sReader.Item("itemid")
                                I += 1
                            End With
                        Loop
                        ' Clearing CurrentCell leaves no grid cell selected once loading ends.
                        DataGridView1.CurrentCell = Nothing
                    End If
                    'End of Dgv1

                    'DGV2 Load
                    I = 0
                    ' DataLoadDGV2 is True only while DataGridView2 is being filled and is reset
                    ' right after the loop.
                    DataLoadDGV2 = True
                    DataGridView2.Rows.Clear()
                    sSql = "SELECT * FROM SalesProSub WHERE Salesbillid=@billid and Salesbillrefno=@refno and CompID =@compid and year=@year order by slno"
                    sCmd = New SqlCommand(sSql, Conn)
                    sCmd.Parameters.AddWithValue("@billid", SalesBillID)
                    sCmd.Parameters.AddWithValue("@refno", Val(TextEdit26.Text))
                    sCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    sCmd.Parameters.AddWithValue("@year", CurAcYear)
                    sReader = sCmd.ExecuteReader
                    If sReader.HasRows = True Then
                        Do While sReader.Read
                            With DataGridView2
                                .Rows.Add()
                                .Item("addlesscol", I).Value = sReader.Item("addless")
                                .Item("detailscol", I).Value = sReader.Item("ledgername")
                                ' The cell's display mask comes from CurBalance.GridMask(2) and is
                                ' set before the formatted amount is stored.
                                .Item("amountcol1", I).Style.Format = CurBalance.GridMask(2)
                                .Item("amountcol1", I).Value = Format(sReader.Item("amount"), CSGenDecNos)
                                .Item("ledgeridcol1", I).Value = sReader.Item("ledgerid")
                                .Item("taxtypecol", I).Value = sReader.Item("taxtype")
                                .Item("taxpercol", I).Value = sReader.Item("taxper")
                                ' Each new amount cell becomes the current cell in turn, and the
                                ' selection is cleared once all rows are added.
                                DataGridView2.CurrentCell = .Item("amountcol1", I)
                                I += 1
                            End With
                        Loop
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoadDGV2 = False

                    'End of Dgv2
                    '/////////////////////////
                    Me.Label2.Text = GetLabelAlign(Me.Label2, 852, 36, Me.Label2.Text)
                    DGVLoad = False
                    Me.DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    Me.DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
            'End of Data Load
        End If

    End Sub
    ''' <summary>
    ''' The ledger list is rebuilt every time the combo gains focus. Only for a record not yet
    ''' loaded (SalesBillID 0) is the first ledger preselected, which raises SelectedIndexChanged
    ''' and sets SalesLedgerID.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()
        If SalesBillID = 0 Then ComboBoxEdit8.SelectedIndex = 0
        Me.ComboBoxEdit8.ShowPopup()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers in the 'Sales Account' subgroup. Each one must
    ''' belong to the company, have a LedgerMastYear row for the current year, and be allowed by
    ''' VTypeStru for the voucher named in ComboBoxEdit11. The function is used only for this side
    ''' effect and always returns Nothing.
    ''' </summary>
    Private Function LoadLedgers()
        Dim fname As String : fname = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As SqlConnection = New SqlConnection(fname)
            conn.Open()
            Dim sSql As String
            sSql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Sales Account')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @compid) AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = @vname) AND (LedgerMastYear.Year = @year) ORDER BY LedgerMast.LedgerName"
            Dim sCmd As New SqlCommand(sSql, conn)
            sCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            sCmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            sCmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim sReader As SqlDataReader = sCmd.ExecuteReader
            ' The items are cleared even when the query returns no rows, so the list can end up
            ' empty.
            Me.ComboBoxEdit8.Properties.Items.Clear()
            If sReader.HasRows = True Then
                Do While sReader.Read = True
                    With Me.ComboBoxEdit8
                        ' Each LedList is built from the ledger name and its ledgerid, and
                        ' SelectedIndexChanged later reads that second value back through
                        ' ItemData.
                        .Properties.Items.Add(New LedList(sReader.Item("ledgername"), sReader.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Enter or Tab moves focus straight to the bill division combo.
    ''' </summary>
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit20.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen, for example right after LoadLedgers clears
        ' the items, so SalesLedgerID is left unchanged.
        If Me.ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim myLed As LedList = Me.ComboBoxEdit8.Properties.Items(Me.ComboBoxEdit8.SelectedIndex)
        SalesLedgerID = myLed.ItemData
    End Sub
    ''' <summary>
    ''' Cancelling validation keeps focus in the number box while Val of its text is zero or less.
    ''' Blank or non-numeric text therefore cannot be left behind by moving to another control.
    ''' </summary>
    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        If Val(TextEdit26.Text) <= 0 Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

End Class
