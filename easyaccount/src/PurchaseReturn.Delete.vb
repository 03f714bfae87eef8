' Deletes a saved purchase return and runs the entry form's lookups and keyboard flow. The delete
' handler first checks the user's right and asks for confirmation. It then opens the main database
' and a separate stock database, each with its own transaction. When modkey is 2 it reverses the
' return's amounts on the purchase bills it touched, optionally resets description flags, and
' deletes the return's bill links, detail, sub and header rows, its ledger postings and, in
' single-stock mode, its stock movements. Both transactions commit at the end, and an error rolls
' back whichever were started; the lookups each open their own short-lived connection, filtered by
' the current company and accounting year.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo err
        ' HaveRight receives the form's Name and the "RDelete" right. A False answer ends the
        ' handler before any connection opens, and answering No to the prompt also leaves both
        ' databases untouched.
        If HaveRight(Name, "RDelete") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        Dim Ans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Ans = MsgBoxResult.No Then Exit Sub
        Dim sMessage As String

        sMessage = System.Configuration.ConfigurationManager.AppSettings( _
        "MyConnectionString")

        'Get the connection string from app config file

        Dim myConnection As New SqlConnection(sMessage)

        'Initialize connection with connection string from 
        'app config file
        myConnection.Open()

        Dim myCMD As New SqlCommand
        myCMD.Connection = myConnection

        ' Every statement run through myCMD below joins this transaction, so the bill reversals,
        ' flag resets and deletes on the main database commit or roll back as one unit.
        Dim tran As SqlTransaction
        tran = myConnection.BeginTransaction

        myCMD.Transaction = tran

        ' Stock rows sit behind a separate connection string, so they get their own connection and
        ' transaction. The two are not one unit; they are committed one after the other at the
        ' end.
        Dim myStkConnection As New SqlConnection
        myStkConnection.ConnectionString = GeneralSetting.StockConStr
        myStkConnection.Open()
        Dim StkCMD As New SqlCommand
        StkCMD.Connection = myStkConnection
        Dim StkTrns As SqlTransaction
        StkTrns = myStkConnection.BeginTransaction
        StkCMD.Transaction = StkTrns

        ' Only modkey 2 performs the delete. For any other value both transactions commit with no
        ' statements run, the connections close and ToolStripButton1's click still fires.
        If modkey = 2 Then
            Dim ssmMsg As String = _
                System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            ' The bill rows are read on a third connection, outside the transaction, because
            ' myConnection runs myCMD updates inside the loop and cannot serve a second command
            ' while its own reader is open. CloseConnection shuts ssmConnection when the reader
            ' closes.
            Using ssmConnection As New SqlConnection(ssmMsg)
                ssmConnection.Open()
                Dim bcmd As New SqlCommand("SELECT * FROM purreturnbills WHERE purReturnID=" & PurchaseReturnID & " and purreturnrefno=@refno and compid=" & GeneralSetting.MyCompanyID & " and year=@year ORDER BY purbillid", ssmConnection)
                bcmd.Parameters.AddWithValue("@refno", Label3.Text)
                bcmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                Dim verdr As SqlDataReader = bcmd.ExecuteReader(CommandBehavior.CloseConnection)
                With verdr
                    If .HasRows = True Then
                        While .Read
                            ' Reverses this return's effect on each bill: billreturnamt and partamt
                            ' drop by the same returnamount, as a save's undo does. Example:
                            ' billreturnamt 500, partamt 2000 and returnamount 200 become 300 and 1800.
                            myCMD.CommandText = "UPDATE purbillmain SET billreturnamt= (billreturnamt- " & verdr("returnamount") & "), partamt=(partamt - " & verdr("returnamount") & ") WHERE purbillid=" & verdr("purbillid")
                            myCMD.ExecuteNonQuery()
                            ' After the reversal a bill keeps its ispaid value only if partamt
                            ' still equals billamount, which happens when returnamount was 0; any
                            ' real reduction marks it unpaid.
                            myCMD.CommandText = "UPDATE purbillmain SET ispaid='False' WHERE billamount<>partamt and purbillid=" & verdr("purbillid")
                            myCMD.ExecuteNonQuery()
                        End While
                    End If
                End With
            End Using

            ' With this setting on, each returned item's description is matched against purchase
            ' bill detail, itemmastersub box numbers, sales return detail, subindcsub and
            ' direct-bill SubBillDetail rows, and their selected or sent flags are reset to False.
            ' CInt on Label3.Text raises an error for non-numeric text, which lands in err.
            If UseSalesDescFrPurchase = True Then
                Dim salesstkMsg As String = _
                    System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using salesstkConnection As New SqlConnection(salesstkMsg)
                    salesstkConnection.Open()
                    Dim salesstkcmd As New SqlCommand("SELECT description, itemid FROM purreturndetail WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & CInt(Label3.Text) & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year", salesstkConnection)
                    salesstkcmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                    Dim Salesreturnstkdr As SqlDataReader = salesstkcmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With Salesreturnstkdr
                        If .HasRows = True Then
                            While .Read
                                ' Clearing first is needed because @desc is added again for every
                                ' row; without it the command would carry the same name twice.
                                myCMD.Parameters.Clear()
                                myCMD.Parameters.AddWithValue("@desc", Salesreturnstkdr("description").ToString())
                                myCMD.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & Salesreturnstkdr("itemid") & " and description=@desc and compid=" & GeneralSetting.MyCompanyID
                                myCMD.ExecuteNonQuery()
                                myCMD.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & Salesreturnstkdr("itemid") & " and boxno=@desc"
                                myCMD.ExecuteNonQuery()
                                myCMD.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & Salesreturnstkdr("itemid") & " and description=@desc and compid=" & GeneralSetting.MyCompanyID
                                myCMD.ExecuteNonQuery()
                                myCMD.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & Salesreturnstkdr("itemid") & " and description=@desc and compid=" & GeneralSetting.MyCompanyID
                                myCMD.ExecuteNonQuery()
                                ' Only detail lines whose parent SubBillMain has BillType 'Direct
                                ' Bill' are reset; lines under other bill types keep their flag.
                                myCMD.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & Salesreturnstkdr("itemid") & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = @desc) AND (SubBillMain.BillType = 'Direct Bill')"
                                myCMD.ExecuteNonQuery()
                            End While
                        End If
                    End With
                End Using
            End If

            ' The loop's @desc is dropped and the three values the deletes need are set once; each
            ' statement below uses only the ones it names.
            myCMD.Parameters.Clear()
            myCMD.Parameters.AddWithValue("@refno", Label3.Text)
            myCMD.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            myCMD.Parameters.AddWithValue("@vname", ComboBoxEdit12.Text)
            With myCMD
                ' Rows keyed by the return's id and reference number are removed first, and
                ' purreturnmain goes last.
                .CommandText = "DELETE FROM purreturnbills WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & CInt(Label3.Text) & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            End With
            myCMD.ExecuteNonQuery()
            With myCMD
                .CommandText = "DELETE from purreturndetail WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=@refno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            End With
            myCMD.ExecuteNonQuery()
            With myCMD
                .CommandText = "DELETE from purreturnsub WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=@refno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            End With
            myCMD.ExecuteNonQuery()
            With myCMD
                ' The ledgers are flagged while the postings still exist, because the join finds
                ' them through TransData; run after the transdata delete, it would update nothing.
                ' Postings are keyed by TransRefNumber, not by PurchaseReturnID.
                .CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase Return') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year =@year)"
            End With
            myCMD.ExecuteNonQuery()
            With myCMD
                ' Only generated postings (entrydirectly False) for the voucher name shown in
                ' ComboBoxEdit12 are deleted.
                .CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Purchase Return' and vouchername=@vname and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            End With
            myCMD.ExecuteNonQuery()
            With myCMD
                ' The header delete also requires the stored supplier id, so a SupplierID that
                ' does not match leaves the header in place.
                .CommandText = "DELETE from purreturnmain WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=@refno and supplierid=" & SupplierID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            End With
            myCMD.ExecuteNonQuery()

            ' In single-stock mode the return's rows in itemtrans are removed inside the stock
            ' transaction. They are matched by company name, id, year, type, and a transid equal
            ' to PurchaseReturnID.
            If GeneralSetting.IsSingleStkSystem = True Then
                StkCMD.Parameters.Clear()
                StkCMD.Parameters.AddWithValue("@compname", GeneralSetting.MyCompanyName)
                StkCMD.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                With StkCMD
                    .CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & GeneralSetting.MyCompanyID & " and year=@year and transtype='Purchase Return' and transid=" & PurchaseReturnID
                End With
                StkCMD.ExecuteNonQuery()
            End If
        End If

        ' The main transaction commits before the stock one. The success message appears only when
        ' a delete actually ran.
        tran.Commit()
        StkTrns.Commit()
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")

        tran = Nothing
        myCMD = Nothing
        myConnection.Close()
        myConnection.Dispose()
        StkTrns = Nothing
        StkCMD = Nothing
        myStkConnection.Close()
        myStkConnection.Dispose()

        ' Raises ToolStripButton1's Click only after both connections are released, so its handler
        ' runs once the delete is finished.
        ToolStripButton1.PerformClick()
        Exit Sub
' Any failing statement jumps here through On Error. A transaction is rolled back only if it was
' started, and each connection is disposed if it was created, before the error number and text are
' shown.
err:    If tran IsNot Nothing Then tran.Rollback()
        If StkTrns IsNot Nothing Then StkTrns.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        If myStkConnection IsNot Nothing Then myStkConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
    End Sub

    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        ComboBoxEdit10.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves along a fixed chain: ComboBoxEdit9 to ComboBoxEdit10, then TextEdit8,
    ''' TextEdit9, TextEdit7, ComboBoxEdit7, TextEdit1 and finally SimpleButton1.
    ''' </summary>
    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit8.Focus()
    End Sub

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' For a new return, where PurchaseReturnID is 0, the first ledger is preselected before
        ' the list opens; an existing return keeps its chosen ledger.
        If PurchaseReturnID = 0 Then ComboBoxEdit8.SelectedIndex = 0
        ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers of the 'Purchase Return' subgroup that have a row
    ''' for the current year and that VTypeStru allows for the voucher name in ComboBoxEdit12,
    ''' matching on either subgroup or group name. The list is cleared before reading, so no match
    ''' leaves it empty; each item pairs name and id through LedList.
    ''' </summary>
    Private Sub LoadLedgers()
        Dim ssmMsg As String
        ssmMsg = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ssmConnection As New SqlConnection(ssmMsg)
            ssmConnection.Open()
            Dim qry As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
                                "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName " & _
                                "WHERE (GrpMast.SubGroup IN ('Purchase Return')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ") AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = @vname) AND (LedgerMastYear.Year = @year) ORDER BY LedgerMast.LedgerName"
            Dim scmd As New SqlCommand(qry, ssmConnection)
            scmd.Parameters.AddWithValue("@vname", ComboBoxEdit12.Text)
            scmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            Dim sdr As SqlDataReader = scmd.ExecuteReader
            ComboBoxEdit8.Properties.Items.Clear()
            If sdr.HasRows = True Then
                While sdr.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(sdr("ledgername"), sdr("ledgerid")))
                End While

                ComboBoxEdit1.SelectedIndex = 0
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Leaving the ledger field puts the user in the grid's first item code cell. An empty grid
    ''' first gets one row, with olditemidcol 0 and the first column set to CurrentRow.Index + 1,
    ''' which is 1 when the new row is current.
    ''' </summary>
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add()
                DataGridView1.Item("olditemidcol", 0).Value = 0
                DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
            End If
            DataGridView1.CurrentCell = DataGridView1.Item("itemcodecol", 0)
        End If
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit10.Focus()
            ' FindCashLedgerID is called only when the return type text is exactly "Cash Return".
            If ComboBoxEdit9.Text = "Cash Return" Then FindCashLedgerID()
        End If
    End Sub

    ''' <summary>
    ''' Proposes the next return number from the highest Purchase Return entryrefno in transdata for
    ''' the company and year: a highest of 41 gives 42, and no rows give 1. If the query fails, the
    ''' message is shown and the function returns 0, the Integer default.
    ''' </summary>
    Private Function LoadPurchaseNo() As Integer
        Try
            Dim ssmMsg As String
            ssmMsg = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using ssmConnection As New SqlConnection(ssmMsg)
                ssmConnection.Open()
                Dim ssmqry As String
                ssmqry = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Purchase Return' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                Dim ssmcmd As New SqlCommand(ssmqry, ssmConnection)
                ssmcmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                Using ssmdr As SqlDataReader = ssmcmd.ExecuteReader
                    If ssmdr.HasRows = True Then
                        ssmdr.Read()
                        LoadPurchaseNo = Val(ssmdr("entryrefno") + 1)
                    Else
                        LoadPurchaseNo = 1
                    End If
                End Using
                ssmConnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Lists each supplier name once, through GROUP BY, from the year's purchase bills. Both lists
    ''' are cleared only when rows come back, so an empty result leaves the earlier entries in
    ''' place; clearing ComboBoxEdit3 drops return numbers picked under the old list.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim ssmMsg As String
            ssmMsg = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using ssmConnection As New SqlConnection(ssmMsg)
            ssmConnection.Open()
            Dim ssmqry As String
            ssmqry = "SELECT suppliername FROM purbillmain WHERE year=@year and compid=" & GeneralSetting.MyCompanyID & " group by suppliername"
            Dim ssmcmd As New SqlCommand(ssmqry, ssmConnection)
            ssmcmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            Dim ssmdr As SqlDataReader = ssmcmd.ExecuteReader
            With ssmdr
                If .HasRows = True Then
                    ComboBoxEdit2.Properties.Items.Clear()
                    ComboBoxEdit3.Properties.Items.Clear()
                    While .Read
                        ComboBoxEdit2.Properties.Items.Add(ssmdr.Item("suppliername"))
                    End While
                End If
            End With
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        ' Without a supplier there is nothing to filter on, so no query runs. Otherwise the
        ' supplier's distinct return numbers for the year are listed, again clearing only when
        ' rows exist.
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim ssmMsg As String
            ssmMsg = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using ssmConnection As New SqlConnection(ssmMsg)
            ssmConnection.Open()
            Dim ssmqry As String
            ssmqry = "SELECT purreturnrefno FROM purreturnmain WHERE suppliername=@supplier and year=@year and compid=" & GeneralSetting.MyCompanyID & " group by purreturnrefno"
            Dim ssmcmd As New SqlCommand(ssmqry, ssmConnection)
            ssmcmd.Parameters.AddWithValue("@supplier", ComboBoxEdit2.Text)
            ssmcmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            Dim ssmdr As SqlDataReader = ssmcmd.ExecuteReader
            With ssmdr
                If .HasRows = True Then
                    ComboBoxEdit3.Properties.Items.Clear()
                    While .Read
                        ComboBoxEdit3.Properties.Items.Add(ssmdr.Item("purreturnrefno"))
                    End While
                End If
            End With
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Return reference numbers are integers; other text loads nothing.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips both labels according to LabelControl16's current visibility, so the pair
    ''' blinks together at the timer's interval.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl16.Visible = False Then
            LabelControl16.Visible = True
            LabelControl17.Visible = True
        Else
            LabelControl16.Visible = False
            LabelControl17.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before it reaches the base handler, so the form itself does not
    ''' move focus on Tab, leaving the next field to the KeyDown handlers. Escape asks for
    ''' confirmation: Yes disposes the form and calls FlushMemory, and No leaves it open.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            Dim msg As MsgBoxResult
            msg = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit7.Focus()
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit7.Focus()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit1.Focus()
    End Sub
End Class
