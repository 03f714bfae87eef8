' Deletes the sales bill shown on the form. The delete button checks the user's rights and asks
' for confirmation. It then removes the bill's sales, challan-link and ledger-posting rows in one
' transaction on the main database, and its stock rows in a second transaction on the stock
' database. If any step fails, the error handler rolls back whatever is still open. The close
' button releases the held challans and bills before disposing the form, and a combo box gets
' popup-on-focus and Enter/Tab navigation.
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports easyaccount.MiscModule
Imports System.Data.SqlTypes
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.Popup
Imports System.Windows.Forms


Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are removed only when SalesBillID is above zero and IsPaid is False. Otherwise both
    ''' transactions commit with no changes and no success message appears. In every non-error path
    ''' the form is then reset through ToolStripButton1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        If HaveRight(Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim responce As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")

        ' Only an explicit No cancels; any other result goes on to delete.
        If responce = vbNo Then
            Exit Sub
        End If

        Dim myConnectionString As String = ConfigurationManager.AppSettings _
        ("MyConnectionString")

        Dim transConn As SqlConnection = _
        New SqlConnection(myConnectionString)
        transConn.Open()

        Dim transcmd As SqlCommand = New SqlCommand()
        transcmd.Connection = transConn

        ' All sales, challan and ledger statements below run on transcmd under this transaction,
        ' so they commit or roll back together.
        Dim transTrans As SqlTransaction = _
        transConn.BeginTransaction
        transcmd.Transaction = transTrans

        Dim stkconn As SqlConnection
        stkconn = New SqlConnection(StockConStr)

        stkconn.Open()

        Dim stkcmd As SqlCommand = New SqlCommand()
        stkcmd.Connection = stkconn

        ' A separate transaction on the stock database, set up here so the error handler can roll
        ' it back with the main one.
        Dim stkTrans As SqlTransaction = _
        stkconn.BeginTransaction
        stkcmd.Transaction = stkTrans

        Dim billDeleted As Boolean = False


        If SalesBillID > 0 Then
            If IsPaid = False Then
                ' When sales descriptions come from purchase entries, each (itemid, description)
                ' pair used by this bill is freed so it can be chosen again. This must happen
                ' before the detail rows are deleted further down, because the reader takes the
                ' pairs from those rows.
                If UseSalesDescFrPurchase = True Then
                    Dim descReader As SqlDataReader
                    ' The reader uses its own connection outside the transaction;
                    ' CommandBehavior.CloseConnection closes that connection when the reader
                    ' closes.
                    Using descconn As SqlConnection = New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
                        descconn.Open()
                        Dim descCMD As New SqlCommand("SELECT description, itemid FROM salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@Year", descconn)
                        descCMD.Parameters.AddWithValue("@Year", CurAcYear)
                        descReader = descCMD.ExecuteReader(CommandBehavior.CloseConnection)
                        With descReader
                            If .HasRows = True Then
                                Do While .Read = True
                                    ' transcmd is reused for every row, so the previous row's
                                    ' parameters are cleared before binding this row's item and
                                    ' description.
                                    transcmd.Parameters.Clear()
                                    transcmd.Parameters.AddWithValue("@ItemID", descReader.Item("itemid"))
                                    transcmd.Parameters.AddWithValue("@Description", descReader.Item("description"))

                                    transcmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Description and compid=" & MyCompanyID
                                    transcmd.ExecuteNonQuery()

                                    ' In itemmastersub, the description value is matched against
                                    ' boxno, and IsSent is reset instead of IsDescSelected.
                                    transcmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=@ItemID and boxno=@Description"
                                    transcmd.ExecuteNonQuery()

                                    transcmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Description and compid=" & MyCompanyID
                                    transcmd.ExecuteNonQuery()

                                    transcmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=@ItemID and description=@Description and compid=" & MyCompanyID
                                    transcmd.ExecuteNonQuery()

                                    ' Only SubBillDetail rows whose parent SubBillMain has
                                    ' BillType 'Direct Bill' are reset.
                                    transcmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =@ItemID AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @Description) AND (SubBillMain.BillType = 'Direct Bill')"
                                    transcmd.ExecuteNonQuery()

                                Loop
                            End If
                        End With
                        descReader = Nothing
                    End Using
                End If

                ' @Year and @RefNo are bound once and shared by every remaining statement on
                ' transcmd.
                transcmd.Parameters.Clear()
                transcmd.Parameters.AddWithValue("@Year", CurAcYear)
                transcmd.Parameters.AddWithValue("@RefNo", ExRefNo)

                ' Detail, sub and extra rows go first; the main bill row is removed after the
                ' ledger postings.
                transcmd.CommandText = "DELETE from Salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@Year"
                transcmd.ExecuteNonQuery()
                transcmd.CommandText = "DELETE from Salesbillsub WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@Year"
                transcmd.ExecuteNonQuery()
                transcmd.CommandText = "DELETE from Salesbillextra WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@Year"
                transcmd.ExecuteNonQuery()

                ' Delivery challans used by this bill are marked unused and unlinked by setting
                ' SalesBillID back to '0'.
                transcmd.CommandText = "Update SalesDCMain SET IsDCUsed = 'False', SalesBillID='0' WHERE isdcused='True' and compid=" & MyCompanyID & " and salesbillid=" & SalesBillID
                transcmd.ExecuteNonQuery()

                ' Ledgers touched by this bill's automatic sales postings are flagged as modified.
                ' This has to happen before the postings are deleted, because the join finds the
                ' ledgers through those TransData rows.
                transcmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = " & ExTransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@Year)"
                transcmd.ExecuteNonQuery()
                ' Only automatic postings are removed (entrydirectly False) that match both the
                ' reference number and the transaction reference number.
                transcmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=@RefNo and entryrefno=" & ExTransRefNumber & " and vouchertype='Sales' and compid=" & MyCompanyID & " and year=@Year"
                transcmd.ExecuteNonQuery()
                ' A main row flagged isotherbill='True' is left in place.
                transcmd.CommandText = "DELETE from Salesbillmain WHERE isotherbill='False' and Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@Year"
                transcmd.ExecuteNonQuery()

                ' When the bill has a linked journal (number above zero), that journal's automatic
                ' postings are removed too.
                If ExJournalNumber > 0 Then
                    transcmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=@RefNo and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year=@Year"
                    transcmd.ExecuteNonQuery()
                End If

                ' Stock movements are kept in the stock database only in single-stock mode. There
                ' they are keyed by company name, company id, year, 'Sales Bill' and the bill id.
                If GeneralSetting.IsSingleStkSystem = True Then
                    stkcmd.Parameters.Clear()
                    stkcmd.Parameters.AddWithValue("@CompName", MyCompanyName)
                    stkcmd.Parameters.AddWithValue("@Year", CurAcYear)
                    stkcmd.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=" & MyCompanyID & " and year=@Year and transtype='Sales Bill' and transid=" & SalesBillID
                    stkcmd.ExecuteNonQuery()
                End If

                billDeleted = True

            End If
        End If

        ' The main transaction commits first, then the stock one. Each reference is cleared right
        ' after its commit, so the handler only rolls back a transaction that is still open.
        transTrans.Commit()
        transTrans = Nothing
        stkTrans.Commit()
        stkTrans = Nothing

        transcmd = Nothing
        transConn.Close()
        transConn.Dispose()

        stkcmd = Nothing
        stkconn.Close()
        stkconn.Dispose()

        If billDeleted Then MsgBox("Deleted Successfully..!!")

        ' The form is reset for a new entry whether or not a bill was deleted.
        ToolStripButton1.PerformClick()
        Exit Sub
' Any transaction not yet committed is rolled back, and both connections are closed.
L0:
        If transTrans IsNot Nothing Then transTrans.Rollback()
        If stkTrans IsNot Nothing Then stkTrans.Rollback()
        If transConn IsNot Nothing Then transConn.Dispose()
        If stkconn IsNot Nothing Then stkconn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Held sales challans and bills are released before the form is disposed.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ReleaseSalesDC()
        ReleaseSalesBills()
        Me.Dispose()
    End Sub
    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        ComboBoxEdit10.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        ' Enter or Tab moves focus on to ComboBoxEdit19.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit19.Focus()
        End If
    End Sub

End Class
