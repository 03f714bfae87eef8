' Handles part of the cash sales bill form: picking a description and a godown for the current
' bill row, printing a text bill, cancelling a saved bill, resetting the form for a new entry, and
' moving focus through the customer fields. The description and godown pickers are lookup grids
' shown beside DataGridView1. Enter or Tab copies the chosen lookup row into the current bill row
' and moves the current cell on. Cancelling uses two transactions, one on the main connection and
' one on the stock connection, and the error label rolls back whichever is still open. The reset
' handler clears shared form fields such as SalesBillID, ExRefNo, IsPaid and IsDummyBill, which
' the cancel handler later reads to find the bill.
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter or Tab, copies the selected purchase description into ComboBoxEdit18 and the bill
    ''' row. A duplicate in column 20 blanks that cell and the combo, then exits with the picker
    ''' still visible so the user can choose again. Otherwise the purchase quantity is carried over
    ''' and the cursor moves to the quantity cell.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True AndAlso DGVPurBillDetailDesc.RowCount > 0 Then
                With DGVPurBillDetailDesc
                    ComboBoxEdit18.Text = .Item("purdesccol", .CurrentRow.Index).Value
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
                    ' The duplicate check runs for every row, the first row included. It
                    ' compares column index 20 of every other bill row with the current row's
                    ' value.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        For I As Integer = 0 To DataGridView1.RowCount - 1
                            If DataGridView1.CurrentRow.Index <> DataGridView1(1, I).RowIndex Then
                                If DataGridView1.Item(20, I).Value = DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(ComboBoxEdit18, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value = ""
                                    ComboBoxEdit18.Text = ""
                                    ComboBoxEdit18.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' Only a positive purchase quantity is copied. For example, 5 sets qtycol to
                    ' 5, while 0 leaves the bill row's existing quantity as it was.
                    If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            ' Runs whether or not the purchase-description branch ran. When that option is off,
            ' whatever text is in ComboBoxEdit18 becomes the row's description.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            ' Hides the picker and clears the status text and Timer1. This removes any message
            ' left by an earlier rejected duplicate.
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the print panel and clears TextBox2 and PStr, then passes control to the
    ''' ToolStripButton1 click handler.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Requires the RPrint right on this form. It starts cmd.exe to type SalesBill.txt from the
    ''' temp folder to the PRN device. The process is not waited on, so the file must already exist
    ''' in the temp folder when the button is pressed.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim pro1 As New Process()
        pro1.StartInfo.FileName = "cmd.exe"
        pro1.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """ > prn"
        pro1.StartInfo.UseShellExecute = False
        pro1.StartInfo.ErrorDialog = False
        pro1.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        pro1.Start()

        ' Focus goes to the close button so the next Enter closes the print panel.
        SimpleButton6.Focus()
    End Sub

    ''' <summary>
    ''' Refills the godown lookup each time the godown box gains focus. Empty text loads all godowns
    ''' for the current company, and typed text uses the Like query. On error the message is shown
    ''' and the grid keeps its earlier rows.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the lookup grid only when it has rows. Enter or Tab writes the
    ''' selected godown id and name into the current bill row.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' The next cell depends on the row's unit type. Multiple goes to qtyunitcol.
                    ' Single goes to freecol when the dealer option is on, otherwise to pricecol.
                    ' Any other value leaves the current cell where it was.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CompSetModule.CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)

                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Cancels the loaded bill after a Yes answer. Any runtime error jumps to L0. Both connections
    ''' get a transaction before any work starts, so L0 can roll back either one. When IsPaid is
    ''' True, no statement runs, both transactions commit empty and no message appears.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error GoTo L0
        Dim ch As MsgBoxResult
        ch = MsgBox("Are You Sure to CANCEL this Entry..??", MsgBoxStyle.YesNo, "CANCEL,,?!")
        If ch = MsgBoxResult.No Then Exit Sub
        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCon As New SqlConnection(MyConStr)
        MyCon.Open()
        Dim MyComm As New SqlCommand
        MyComm.Connection = MyCon
        Dim MyTrans As SqlTransaction
        MyTrans = MyCon.BeginTransaction
        MyComm.Transaction = MyTrans
        Dim MyCon1 As New SqlConnection(GeneralSetting.StockConStr)
        MyCon1.Open()
        Dim MyComm1 As New SqlCommand
        MyComm1.Connection = MyCon1
        Dim MyTrans1 As SqlTransaction
        MyTrans1 = MyCon1.BeginTransaction
        MyComm1.Transaction = MyTrans1

        If IsPaid = False Then
            ' When descriptions come from purchases, each description used on this bill has its
            ' selected or sent flag cleared in five tables, so it can be picked again.
            If UseSalesDescFrPurchase = True Then
                Dim MyConStr3 As String
                MyConStr3 = ConfigurationManager.AppSettings("MyConnectionString")
                ' The bill detail rows are read on a separate connection outside the transactions.
                ' MyCon cannot run the update commands while a reader is open on it.
                Using MyCon3 As New SqlConnection(MyConStr3)
                    MyCon3.Open()
                    Dim MyComm3 As SqlCommand = New SqlCommand("SELECT description, itemid FROM salesbilldetail WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=@BillRefNo and compid=" & GeneralSetting.MyCompanyID & " and year=@Year", MyCon3)
                    MyComm3.Parameters.AddWithValue("@BillRefNo", TextEdit26.Text)
                    MyComm3.Parameters.AddWithValue("@Year", CurAcYear)
                    Dim Dr3 As SqlDataReader = MyComm3.ExecuteReader(CommandBehavior.CloseConnection)
                    With Dr3
                        If .HasRows Then
                            While .Read()
                                ' Parameters are cleared for every row because AddWithValue would
                                ' otherwise add a second @ItemID and @Desc.
                                MyComm.Parameters.Clear()
                                MyComm.Parameters.AddWithValue("@ItemID", Dr3("itemid"))
                                MyComm.Parameters.AddWithValue("@Desc", Dr3("description"))
                                MyComm.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                MyComm.ExecuteNonQuery()
                                ' In itemmastersub the description is matched against boxno rather
                                ' than a description column.
                                MyComm.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=@ItemID and boxno=@Desc"
                                MyComm.ExecuteNonQuery()
                                MyComm.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                MyComm.ExecuteNonQuery()
                                MyComm.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                MyComm.ExecuteNonQuery()
                                ' Only SubBillDetail rows whose parent SubBillMain has bill type
                                ' Direct Bill are released.
                                MyComm.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =@ItemID AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = @Desc) AND (SubBillMain.BillType = 'Direct Bill')"
                                MyComm.ExecuteNonQuery()
                            End While
                        End If
                    End With
                End Using
            End If
            ' These four parameters serve all the following statements on MyComm. Each statement
            ' references only the ones it needs.
            MyComm.Parameters.Clear()
            MyComm.Parameters.AddWithValue("@RefNo", ExRefNo)
            MyComm.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            MyComm.Parameters.AddWithValue("@Year", CurAcYear)
            MyComm.Parameters.AddWithValue("@BillRefNo", TextEdit26.Text)
            ' Frees the delivery challans tied to this bill by resetting IsDCUsed and SalesBillID
            ' to 0, so they can be billed again.
            MyComm.CommandText = "Update SalesDCMain SET IsDCUsed = 'False', SalesBillID='0' WHERE isdcused='True' and compid=" & GeneralSetting.MyCompanyID & " and salesbillid=" & SalesBillID
            MyComm.ExecuteNonQuery()
            ' Marks each ledger touched by this bill's generated sales postings as modified. This
            ' must run before the delete below, because the join finds those ledgers through the
            ' TransData rows it removes.
            MyComm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.Refno = @RefNo) AND (TransData.EntryRefno = " & ExTransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year =@Year)"
            MyComm.ExecuteNonQuery()
            ' Deletes only generated postings (EntryDirectly False) that match the old ref number,
            ' ExTransRefNumber, the voucher name in ComboBoxEdit11 and the year.
            MyComm.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=@RefNo and entryrefno=" & ExTransRefNumber & " and vouchername=@VoucherName and vouchertype='Sales' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            MyComm.ExecuteNonQuery()

            ' A journal number of 0 means no linked journal, so the journal postings are deleted
            ' only when the number is positive.
            If ExJournalNumber > 0 Then
                MyComm.CommandText = "DELETE from transdata WHERE entrydirectly='False' AND (TransData.Refno = @RefNo) and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
                MyComm.ExecuteNonQuery()
            End If

            ' Stock movement rows live on the stock connection, so they are deleted inside
            ' MyTrans1. This step runs only for the single-stock setup.
            If GeneralSetting.IsSingleStkSystem = True Then
                MyComm1.Parameters.Clear()
                MyComm1.Parameters.AddWithValue("@CompName", GeneralSetting.MyCompanyName)
                MyComm1.Parameters.AddWithValue("@Year", CurAcYear)
                MyComm1.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=" & GeneralSetting.MyCompanyID & " and year=@Year and transtype='Sales Bill' and transid=" & SalesBillID
                MyComm1.ExecuteNonQuery()
            End If

            ' The bill is flagged cancelled, not deleted. IsDummyBill is joined into the SQL as
            ' the text True or False and must match isotherbill, so a bill is found only under the
            ' same dummy setting.
            MyComm.CommandText = "UPDATE SalesBillMain SET iscancelled='True' WHERE isotherbill='" & IsDummyBill & "' and Salesbillid=" & SalesBillID & " and Salesbillrefno=@BillRefNo and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            MyComm.ExecuteNonQuery()
            MyComm.CommandText = "UPDATE SalesBillDetail SET iscancelled='True' WHERE  Salesbillid=" & SalesBillID & " and Salesbillrefno=@BillRefNo and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            MyComm.ExecuteNonQuery()
        End If
        ' MyTrans is set to Nothing right after its commit. If a later step fails, L0 then does
        ' not call Rollback on a transaction that is already committed.
        MyTrans.Commit()
        MyTrans = Nothing
        MyTrans1.Commit()
        If IsPaid = False Then MsgBox("SALES BILL CANCELLED SUCCESSFULLY..!!")
        MyComm = Nothing
        MyCon.Close()
        MyCon.Dispose()
        MyTrans1 = Nothing
        MyComm1 = Nothing
        MyCon1.Close()
        MyCon1.Dispose()
        Exit Sub

' Rolls back whichever transactions are still set and disposes both connections. If the error came
' before a connection or transaction was created, that variable is still Nothing and is skipped.
L0:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyTrans1 IsNot Nothing Then MyTrans1.Rollback()
        If MyCon IsNot Nothing Then MyCon.Dispose()
        If MyCon1 IsNot Nothing Then MyCon1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar cancel, so confirmation and handling are identical.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Keeps focus in the voucher and ComboBoxEdit8 boxes while they are blank, so a blank value
    ''' cannot be left by mouse or Tab.
    ''' </summary>
    Private Sub ComboBoxEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit11.Validating
        If ComboBoxEdit11.Text = "" Then
            e.Cancel = True
            ComboBoxEdit11.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new cash bill. It points four table adapters at the configured
    ''' connection string, zeroes or blanks the shared bill state, and reloads price lists, grid
    ''' column types and sales vouchers.
    ''' </summary>
    Private Sub PanelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl1.Click
        Me.Text = GeneralSetting.FText("Cash Bill")
        UpdatePrice = False
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillAllDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        GetAllLedgerBalanceUpdated()
        ' These fields are read by the cancel and save paths. Clearing SalesBillID,
        ' ExTransRefNumber and ExRefNo means a cancel after reset matches no saved bill.
        PStr = ""
        CustomerID = 0
        SalesExID = 0
        IsPaid = False
        ItemMasterGridIDX = 0
        DisType = "LESS"
        PriceGrp = ""
        SalesBillID = 0
        SalesLedgerID = 0
        TransID = 0
        ExTransRefNumber = 0
        ExRefNo = ""
        DataLoad = True
        CashLedgerName = ""
        CashLedgerID = 0
        CustDisPer = 0
        LoadPriceLists()
        UseCustSupList = CompSetModule.CheckIfSupCustListTogether
        LoadSalesGridColsType()
        FindVouchers("Sales")
        ' The voucher box is enabled only when there is a real choice, meaning more than one sales
        ' voucher. TextEdit6 uses the same test to decide whether to visit it.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If

        TextEdit26.Text = NextDummyBillNo()
        ' Each date box is bounded to the company's from and to dates and starts at CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        ' The month total is read only after DateEdit1 is set, so it reflects CSLastDate's month.
        LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
        ' Missing cash or sales ledgers only raise a warning, and the reset still completes.
        If IsCashLedgerFound() = False Then
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "LEDGER NOT FOUND..!!")
        End If
        If IsSalesLedgerFound() = False Then
            MsgBox("Sales Ledger Not Found..! Please Create NEW SALES LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "LEDGER NOT FOUND..!!")
        End If
        TextEdit26.Focus()
        ' Set last, so after a reset the cancel handler matches bills whose isotherbill is True.
        IsDummyBill = True
        ToolStripButton13.Visible = True

    End Sub

    ''' <summary>
    ''' Opens the cash sales ledger form only if the user holds the RView right on that form's name.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If GeneralSetting.HaveRight(CashSalesLedger.Name, "RView") = True Then
            CashSalesLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab chains focus through the customer fields, from TextEdit3 to 4, 5 and 6.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character in TextEdit3, 4 and 5 is replaced with what TCase returns for that
    ''' character and the text already typed.
    ''' </summary>
    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' The customer place is required. Enter on a blank or whitespace-only value shows a message
    ''' and keeps focus. A filled value moves on and clears the status text.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER PLACE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CUSTOMER PLACE..!!", "PLACE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            Else
                TextEdit6.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit5.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit5.Text)
    End Sub

    ''' <summary>
    ''' Trim makes whitespace-only input count as empty, matching the KeyDown check above.
    ''' </summary>
    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        If Trim(TextEdit5.Text) = "" Then
            e.Cancel = True
            TextEdit5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Skips the voucher box when there is only one sales voucher, going straight to ComboBoxEdit8.
    ''' The same count test is used in the reset handler.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Enabled = True
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If
        End If
    End Sub
End Class
