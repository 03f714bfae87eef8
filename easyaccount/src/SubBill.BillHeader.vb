Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ErrorHandler

        ' The rights check runs before the confirmation box and before any connection is opened,
        ' so a user without delete rights never reaches the database.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' Answering No leaves the method before any connection or transaction exists; only Yes
        ' goes on to the database work.
        Dim MainConnectionString As String
        Dim MsgRtn As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If MsgRtn = MsgBoxResult.No Then Exit Sub

        MainConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim ConnectionMain As New SqlConnection(MainConnectionString)
        ' All deletes and updates below go through CommandMain on this one connection and its
        ' transaction, so either every change is committed together or the ErrorHandler rolls all
        ' of them back.
        ConnectionMain.Open()
        Dim CommandMain As New SqlCommand()
        CommandMain.Connection = ConnectionMain
        Dim TransactionMain As SqlTransaction = ConnectionMain.BeginTransaction
        CommandMain.Transaction = TransactionMain
        ' modkey is set to 2 in TextEdit26_KeyDown only when an existing bill was loaded. With any
        ' other value the transaction commits with no statements, no message is shown, and the
        ' form is still reset through ToolStripButton1.
        If modkey = 2 Then

            ' Only when UseSalesDescFrPurchase is on are the descriptions used by this bill
            ' released back to the documents they were picked from.
            If UseSalesDescFrPurchase = True Then
                If UseSalesDescFrPurchase = True Then
                    Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    ' The detail rows are read on a second connection because CommandMain's
                    ' connection must stay free to run the updates while this reader is open;
                    ' without multiple active result sets, a connection with an open reader cannot
                    ' run other commands.
                    Using SelectConnection As New SqlConnection(ConnectionString)
                        SelectConnection.Open()
                        Dim cmdstring1 As String
                        cmdstring1 = "SELECT description, itemid FROM subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                        Dim SelectCommand1 As New SqlCommand(cmdstring1, SelectConnection)
                        Dim SelectReader1 As SqlDataReader
                        ' CloseConnection closes SelectConnection when the reader is closed, and
                        ' the Using block disposes it in any case.
                        SelectReader1 = SelectCommand1.ExecuteReader(CommandBehavior.CloseConnection)
                        With SelectReader1
                            If .HasRows Then
                                Do While .Read()
                                    ' Parameters are cleared on each row so @description holds
                                    ' only the current row's description, while itemid is joined
                                    ' into the SQL text straight from the reader.
                                    CommandMain.Parameters.Clear()
                                    CommandMain.Parameters.AddWithValue("@description", SelectReader1("description").ToString())

                                    'Update purchase bill such that IsDescSelected=false
                                    ' to visible its description in Its dropdown
                                    CommandMain.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & SelectReader1!itemid & " and description=@description and compid=" & GeneralSetting.MyCompanyID

                                    ' Marks the matching purchase bill lines as not selected, so
                                    ' the description shows again in its dropdown.
                                    CommandMain.ExecuteNonQuery()

                                    ' In itemmastersub the description is matched against boxno,
                                    ' and IsSent is reset to False for that box.
                                    CommandMain.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & SelectReader1!itemid & " and boxno=@description"
                                    CommandMain.ExecuteNonQuery()

                                    ' Sales return lines with the same item and description are
                                    ' released in the same way.
                                    CommandMain.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & SelectReader1!itemid & " and description=@description and compid=" & GeneralSetting.MyCompanyID
                                    CommandMain.ExecuteNonQuery()

                                    CommandMain.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & SelectReader1!itemid & " and description=@description and compid=" & GeneralSetting.MyCompanyID
                                    CommandMain.ExecuteNonQuery()

                                    'Update other bills whose itemid and description are released by deleting this bill
                                    CommandMain.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & SelectReader1!itemid & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                                    CommandMain.ExecuteNonQuery()
                                Loop
                            End If
                        End With
                    End Using
                End If
            End If

            ' The detail delete also filters on contractorid, while the charge delete on
            ' subbillsub below does not.
            CommandMain.CommandText = "DELETE from subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & " and contractorid=" & ContractorID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            CommandMain.ExecuteNonQuery()

            CommandMain.CommandText = "DELETE from subbillsub WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & "  and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            CommandMain.ExecuteNonQuery()

            ' Ledgers are flagged IsModified before the postings are deleted, because this join
            ' finds them through the TransData rows; running it after the delete would match no
            ' rows.
            CommandMain.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Job Work') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CompSetModule.CurAcYear & "')"
            CommandMain.ExecuteNonQuery()

            ' Clearing the parameters drops the last @description left from the loop, so this
            ' command carries only @vouchername.
            CommandMain.Parameters.Clear()
            CommandMain.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            ' Only postings generated by this bill are removed (entrydirectly False, voucher type
            ' 'Job Work', this TransRefNumber); entries made directly are left untouched.
            CommandMain.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Job Work' and vouchername=@vouchername and  compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            CommandMain.ExecuteNonQuery()

            ' DCs that point at this bill get IsBilled False and BillID 0, so they can be picked
            ' by another bill.
            CommandMain.CommandText = "Update SubinDCMain SET IsBilled = 'False', BillID='0' WHERE isbilled='True' and contractorid=" & ContractorID & " and  compid=" & GeneralSetting.MyCompanyID & " and billid=" & SubBillID
            CommandMain.ExecuteNonQuery()

            ' The main row is deleted last, after its detail, charge and posting rows.
            CommandMain.CommandText = "DELETE from subbillmain WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & " and contractorid=" & ContractorID & " and  compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            CommandMain.ExecuteNonQuery()

        End If

        TransactionMain.Commit()
        ' The message shows only when a saved bill was actually deleted.
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")
        TransactionMain = Nothing
        CommandMain = Nothing
        ConnectionMain.Close()
        ConnectionMain.Dispose()
        ' Runs ToolStripButton1's Click handler once the connection is closed.
        ToolStripButton1.PerformClick()
        Exit Sub

ErrorHandler:
        ' VB procedure-level variables start as Nothing, so these checks also cover a failure
        ' raised before the transaction or connection was created.
        If TransactionMain IsNot Nothing Then TransactionMain.Rollback()
        If ConnectionMain IsNot Nothing Then ConnectionMain.Dispose()
        MsgBox((Err.Number & " - " & Err.Description))
    End Sub

    ''' <summary>
    ''' ReleaseDC runs while the form still exists; FlushMemory is called after the form is
    ''' disposed.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call ReleaseDC()
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Function FindSelDcs()
        Dim i As Byte = 0

    End Function
    Private Function FindSelPOs()
        Dim i As Byte = 0

    End Function
    Private Function LoadDCItems()
        Dim i As Byte = 0

    End Function
    ''' <summary>
    ''' Enter or Tab on the bill number looks up a bill with this number for the current contractor,
    ''' ledger, company and year. If one is found it is loaded (modkey 2); if not, the form stays in
    ''' new-bill mode (modkey 1).
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CONTRACTOR BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type CONTRACTOR BILL NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' A read-only number field skips the lookup and only moves focus on.
            If TextEdit26.Properties.ReadOnly = True Then
                DateEdit2.Focus()
                Exit Sub
            End If

            Dim ConnectionString As String
            ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using SelectConnection As New SqlConnection(ConnectionString)
                SelectConnection.Open()
                Dim cmdstring As String = "SELECT * FROM subbillmain WHERE subbillno=@subbillno and contractorid=" & ContractorID & " and ledgerid=" & LedgerID & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                Dim SelectCommand As New SqlCommand(cmdstring, SelectConnection)
                ' The number is trimmed here exactly as in the empty check above, so "  15 " and
                ' "15" find the same bill.
                SelectCommand.Parameters.AddWithValue("@subbillno", Trim(TextEdit26.Text))
                Dim SelectReader As SqlDataReader
                SelectReader = SelectCommand.ExecuteReader()
                If SelectReader.HasRows Then
                    modkey = 2
                    SelectReader.Read()
                    ' DataLoad stays True while the header and both grids are filled and is reset
                    ' to False only after DataGridView2 is loaded.
                    DataLoad = True
                    With SelectReader
                        TransID = !transid
                        TransRefNumber = !transrefno
                        ' Both fields are disabled once a bill is loaded, so the key that
                        ' identifies it cannot be edited.
                        TextEdit26.Enabled = False
                        TextEdit2.Enabled = False
                        SubBillID = !subbillid
                        ' Label3 holds the bill's reference number, which the detail, charge and
                        ' delete queries join into SQL unquoted as a number.
                        Label3.Text = !subbillrefno
                        'CHECKBOX LOAD
                        LoadSelDCs()
                        DateEdit1.DateTime = CDate(!subbillrefdate)
                        DateEdit2.DateTime = CDate(!subbilldate)

                        ComboBoxEdit8.Text = !jobworkledger    'LedList
                        WagesLedgerID = !jobworkledgerid
                        ComboBoxEdit9.Text = !creditcash    'CASH,Credit(Default),
                        ComboBoxEdit10.Text = !billtype     'DC/PO
                        CheckedComboBoxEdit2.Text = !dcnos
                        ' The DC ids are kept in Tag alongside the DC numbers shown in the text.
                        CheckedComboBoxEdit2.Tag = !dcnosid
                        TextEdit13.Text = !dcdate
                        Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                        Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)
                        ' The round-off is shown with the general decimal format CSGenDecNos.
                        TextEdit17.Text = Format(!roff, CSGenDecNos)
                        TextEdit8.Text = !transportname
                        TextEdit9.Text = !vehicleno
                        TextEdit7.Text = !receiptno
                        ComboBoxEdit7.Text = !freight
                        TextEdit1.Text = !packingdetails
                    End With
                    ' The header reader must be closed before the next ExecuteReader on the same
                    ' connection.
                    SelectReader.Close()

                    'DG1 LOAD
                    DataGridView1.Rows.Clear()
                    ' rowIndexCount is an Integer, so it counts every detail or charge row.
                    Dim rowIndexCount As Integer = 0
                    ' Rows are ordered by slno, so the grid follows the saved line order.
                    Dim CheckPOitemcmdstring As String = "SELECT * FROM subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & " and subbillno=@subbillno and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "' order by slno"
                    Dim SelectCheckPOitemCommand As New SqlCommand(CheckPOitemcmdstring, SelectConnection)
                    SelectCheckPOitemCommand.Parameters.AddWithValue("@subbillno", Trim(TextEdit26.Text))
                    Dim SelectCheckPOitemReader As SqlDataReader
                    SelectCheckPOitemReader = SelectCheckPOitemCommand.ExecuteReader
                    If SelectCheckPOitemReader.HasRows Then
                        Do While SelectCheckPOitemReader.Read
                            With SelectCheckPOitemReader
                                DataGridView1.Rows.Add()
                                ' The serial shown is the grid's row count right after the add,
                                ' not the stored slno.
                                DataGridView1.Item("slnocol", rowIndexCount).Value = DataGridView1.RowCount
                                DataGridView1.Item("itemcodecol", rowIndexCount).Value = !itemcode
                                DataGridView1.Item("itemnamecol", rowIndexCount).Value = !itemname
                                ' In the main unit the quantity keeps the item's decimal places;
                                ' in any other unit it is shown with none. For example, qty 2.25
                                ' with decplace 2 shows 2.25 in the main unit and 2 otherwise.
                                If SelectCheckPOitemReader("qtyunit") = SelectCheckPOitemReader("mainunit") Then
                                    DataGridView1.Item("qtycol", rowIndexCount).Value = FormatNumber(SelectCheckPOitemReader("qty"), !decplace)
                                Else
                                    DataGridView1.Item("qtycol", rowIndexCount).Value = FormatNumber(SelectCheckPOitemReader("qty"), 0)
                                End If
                                DataGridView1.Item("qtyunitcol", rowIndexCount).Value = !qtyunit
                                DataGridView1.Item("pricecol", rowIndexCount).Value = Format(!price, CSGenDecNos)
                                DataGridView1.Item("priceunitcol", rowIndexCount).Value = !priceunit
                                DataGridView1.Item("amountcol", rowIndexCount).Value = Format(!amount, CSGenDecNos)
                                DataGridView1.Item("itemidcol", rowIndexCount).Value = !itemid
                                DataGridView1.Item("mainunitcol", rowIndexCount).Value = !mainunit
                                DataGridView1.Item("innerunitcol", rowIndexCount).Value = !innerunit
                                DataGridView1.Item("unittypecol", rowIndexCount).Value = !unittype
                                DataGridView1.Item("decplacecol", rowIndexCount).Value = !decplace
                                DataGridView1.Item("unitnoscol", rowIndexCount).Value = !unitnos
                                DataGridView1.Item("purpercol", rowIndexCount).Value = !purper
                                DataGridView1.Item("vatpercol", rowIndexCount).Value = !vatper
                                DataGridView1.Item("dutytypecol", rowIndexCount).Value = !dutytype
                                DataGridView1.Item("descriptioncol", rowIndexCount).Value = !description
                                DataGridView1.Item("isdescselectedcol", rowIndexCount).Value = !isdescselected
                                DataGridView1.Item("godidcol", rowIndexCount).Value = !godid
                                DataGridView1.Item("godnamecol", rowIndexCount).Value = !godname
                                ' A copy of the item id as loaded, kept in olditemidcol apart from
                                ' itemidcol.
                                DataGridView1.Item("olditemidcol", rowIndexCount).Value = !itemid
                                rowIndexCount += 1
                            End With
                        Loop
                        ' No cell is left selected after loading.
                        DataGridView1.CurrentCell = Nothing
                    End If

                    ' Closed before the charge reader opens on the same connection.
                    SelectCheckPOitemReader.Close()
                    'DG2 LOAD
                    rowIndexCount = 0
                    DataGridView2.Rows.Clear()
                    Dim CheckPOcmdstring1 As String = "SELECT * FROM subbillsub WHERE subbillid=" & SubBillID & " and subbillrefno=" & Label3.Text & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "' order by slno"
                    Dim SelectCheckPOCommand1 As New SqlCommand(CheckPOcmdstring1, SelectConnection)
                    Dim SelectCheckPOReader1 As SqlDataReader
                    SelectCheckPOReader1 = SelectCheckPOCommand1.ExecuteReader()
                    If SelectCheckPOReader1.HasRows Then
                        Do While SelectCheckPOReader1.Read
                            With SelectCheckPOReader1
                                DataGridView2.Rows.Add()
                                DataGridView2.Item("addlesscol", rowIndexCount).Value = !addless
                                DataGridView2.Item("detailscol", rowIndexCount).Value = !ledgername
                                ' The amount format from CurBalance.GridMask(2) is set on the cell
                                ' before its value.
                                DataGridView2.Item("amountcol1", rowIndexCount).Style.Format = CurBalance.GridMask(2)
                                DataGridView2.Item("amountcol1", rowIndexCount).Value = !amount
                                DataGridView2.Item("ledgeridcol1", rowIndexCount).Value = !ledgerid
                                DataGridView2.Item("taxtypecol", rowIndexCount).Value = !taxtype
                                DataGridView2.Item("taxpercol", rowIndexCount).Value = !taxper
                                ' The current cell moves to each new amount cell while loading and
                                ' is cleared after the loop.
                                DataGridView2.CurrentCell = DataGridView2.Item("amountcol1", rowIndexCount)
                                rowIndexCount += 1
                            End With
                        Loop
                        DataGridView2.CurrentCell = Nothing
                    End If

                    ' Label2 is realigned with fixed left 852 and width 36, not the label's own
                    ' position used when the header was read.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)
                    DataLoad = False
                    DateEdit2.Focus()

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' No bill matches this number, so modkey 1 marks the entry as a new bill and
                    ' the number field stays editable.
                    modkey = 1
                    DateEdit2.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Exit Sub
                End If
            End Using
        End If
    End Sub
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' If the whole date text is selected, the selection is cleared before the key is handled.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The voucher combo is enabled and focused only when there is more than one voucher to
            ' choose from; with one or none, focus goes straight to the ledger combo.
            If ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Enabled = True
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' Ledgers are reloaded on every focus because the list depends on the voucher chosen in
        ' ComboBoxEdit11. For a saved bill its own ledger is selected, so SelectedIndexChanged
        ' keeps WagesLedgerID.
        LoadLedgers()
        If SubBillID > 0 Then SelectLedger(ComboBoxEdit8, WagesLedgerID)
        ' The ledger list opens as soon as the combo takes focus.
        ComboBoxEdit8.ShowPopup()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit8 with LedList items (name and id) for active ledgers in the 'Job Work
    ''' Expense' group under 'Direct Expenses' that exist for the current year. The VTypeStru join
    ''' limits them to ledgers allowed for the voucher named in ComboBoxEdit11.
    ''' </summary>
    Private Function LoadLedgers()
        Dim sqlcmdstring As String
        Dim ConnectionString As String
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using SelectConnection As New SqlConnection(ConnectionString)
            SelectConnection.Open()
            sqlcmdstring = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Direct Expenses')) AND (GrpMast.GroupName IN ('Job Work Expense')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ") AND (VTypeStru.IsSubGroup = 'False') AND (VTypeStru.VoucherName = @vouchername) AND (LedgerMastYear.Year = '" & CompSetModule.CurAcYear & "') ORDER BY LedgerMast.LedgerName"

            Dim ListCommand As New SqlCommand(sqlcmdstring, SelectConnection)
            ListCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            Dim ListReader As SqlDataReader
            ListReader = ListCommand.ExecuteReader()
            ' The list is cleared after the query runs, so a voucher with no matching ledgers
            ' leaves the combo empty.
            ComboBoxEdit8.Properties.Items.Clear()
            If ListReader.HasRows Then
                Do While ListReader.Read()
                    With ComboBoxEdit8
                        .Properties.Items.Add(New LedList(ListReader("ledgername"), ListReader("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Function
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after LoadLedgers clears the
        ' items; WagesLedgerID then keeps its previous value.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim vcpobjLed As LedList = CType(ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex), LedList)
        WagesLedgerID = vcpobjLed.ItemData
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ' The cash/credit list opens as soon as the combo takes focus.
        ComboBoxEdit9.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Focus moves on to the bill type only when IsCashLedgerFound returns True; otherwise
            ' the message is shown and focus stays here.
            Dim blnRtnval As Boolean = IsCashLedgerFound()
            If blnRtnval = False Then
                MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
            ComboBoxEdit10.Focus()
        End If

    End Sub
End Class
