' Cancels the loaded sales bill and provides the editor handlers for the bank, date, voucher-name
' and godown fields. Cancelling runs in two transactions: one on the main database and one on the
' stock database from GeneralSetting.StockConStr. It releases descriptions the bill had reserved,
' detaches its delivery challans, deletes its ledger and stock postings, and flags the bill rows
' as cancelled. It relies on form state set elsewhere: SalesBillID, ExRefNo, ExTransRefNumber,
' ExJournalNumber, IsPaid and CurAcYear. The godown handlers fill a lookup grid and copy the
' chosen godown into the current row of DataGridView1.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Any error jumps to e1, which rolls back whichever transaction is still set.
        On Error GoTo e1
        Dim DMsg As MsgBoxResult = MsgBox("Are You Sure to CANCEL this Entry..??", MsgBoxStyle.YesNo, "CANCEL,,?!")
        If DMsg = MsgBoxResult.No Then Exit Sub

        Dim conStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlCon As New SqlConnection(conStr)
        sqlCon.Open()
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = sqlCon
        Dim sqlTrns As SqlTransaction = sqlCon.BeginTransaction()
        sqlCmd.Transaction = sqlTrns

        Dim conStr2 As String = GeneralSetting.StockConStr
        Dim sqlCon2 As New SqlConnection(conStr2)
        sqlCon2.Open()
        Dim sqlCmd2 As New SqlCommand
        sqlCmd2.Connection = sqlCon2
        Dim sqlTrns2 As SqlTransaction = sqlCon2.BeginTransaction()
        sqlCmd2.Transaction = sqlTrns2

        ' When IsPaid is True, no statement runs: both empty transactions are committed and no
        ' message is shown.
        If IsPaid = True Then

        Else
            If UseSalesDescFrPurchase = True Then
                Dim conStr3 As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                ' The reader runs on its own connection, so sqlCmd can run updates on sqlCon and
                ' its transaction while the reader is still open.
                Using sqlCon3 As New SqlConnection(conStr3)
                    sqlCon3.Open()
                    Dim sqlCmd2a As New SqlCommand("SELECT description, itemid FROM salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@Year", sqlCon3)
                    sqlCmd2a.Parameters.AddWithValue("@Year", CurAcYear)
                    Dim SqlDr As SqlDataReader = sqlCmd2a.ExecuteReader(CommandBehavior.CloseConnection)
                    With SqlDr
                        If .HasRows Then
                            Do While .Read
                                ' Parameters are cleared for each detail row, so @Desc holds only
                                ' this row's description. All five updates below then share it.
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@Desc", SqlDr("description").ToString())
                                sqlCmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & SqlDr("itemid") & " and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                sqlCmd.ExecuteNonQuery()
                                ' Here the description is matched against boxno, not against a
                                ' description column.
                                sqlCmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & SqlDr("itemid") & " and boxno=@Desc"
                                sqlCmd.ExecuteNonQuery()
                                sqlCmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & SqlDr("itemid") & " and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                sqlCmd.ExecuteNonQuery()
                                sqlCmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & SqlDr("itemid") & " and description=@Desc and compid=" & GeneralSetting.MyCompanyID
                                sqlCmd.ExecuteNonQuery()
                                ' Only sub bills whose BillType is 'Direct Bill' are released.
                                sqlCmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & SqlDr("itemid") & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = @Desc) AND (SubBillMain.BillType = 'Direct Bill')"
                                sqlCmd.ExecuteNonQuery()
                            Loop
                        End If
                        .Dispose()
                    End With
                End Using
            End If

            ' Clearing here drops the @Desc left from the loop. @Year and @VoucherName are then
            ' shared by the commands that follow.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@Year", CurAcYear)
            sqlCmd.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)

            ' Delivery challans linked to this bill become unused again, and their SalesBillID is
            ' reset to '0'.
            sqlCmd.CommandText = "Update SalesDCMain SET IsDCUsed = 'False', SalesBillID='0' WHERE isdcused='True' and compid=" & GeneralSetting.MyCompanyID & " and salesbillid=" & SalesBillID
            sqlCmd.ExecuteNonQuery()

            ' This must run before the delete below. It finds the affected ledgers through the
            ' same TransData rows that the delete removes.
            sqlCmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.Refno = " & ExRefNo & ") AND (TransData.EntryRefno = " & ExTransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year =@Year)"
            sqlCmd.ExecuteNonQuery()

            ' Sales postings are matched by reference number, entry reference and the voucher name
            ' in ComboBoxEdit11. Its Validating handler keeps that box from being left empty.
            sqlCmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=" & ExRefNo & " and entryrefno=" & ExTransRefNumber & " and vouchername=@VoucherName and vouchertype='Sales' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            sqlCmd.ExecuteNonQuery()
            ' A linked journal entry exists only when ExJournalNumber is above zero. For example,
            ' 0 skips this delete.
            If ExJournalNumber > 0 Then
                sqlCmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=" & ExRefNo & " and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
                sqlCmd.ExecuteNonQuery()
            End If
            ' Stock movements are deleted only in single-stock mode. The delete runs on the stock
            ' connection and its transaction, matched by company name, company id, year and bill
            ' id.
            If GeneralSetting.IsSingleStkSystem = True Then
                sqlCmd2.Parameters.Clear()
                sqlCmd2.Parameters.AddWithValue("@CompName", GeneralSetting.MyCompanyName)
                sqlCmd2.Parameters.AddWithValue("@Year", CurAcYear)
                sqlCmd2.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=" & GeneralSetting.MyCompanyID & " and year=@Year and transtype='Sales Bill' and transid=" & SalesBillID
                sqlCmd2.ExecuteNonQuery()
            End If

            ' Bill rows are kept and flagged, not deleted. The header is flagged only when
            ' isotherbill is 'False', while the detail rows are flagged either way.
            sqlCmd.CommandText = "UPDATE SalesBillMain SET iscancelled='True' WHERE isotherbill='False' and Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "UPDATE SalesBillDetail SET iscancelled='True' WHERE  Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            sqlCmd.ExecuteNonQuery()
        End If

        sqlTrns.Commit()
        ' After this commit the reference is cleared. If the second commit then fails, e1 rolls
        ' back only the stock transaction.
        sqlTrns = Nothing
        sqlTrns2.Commit()
        If IsPaid = False Then MsgBox("SALES BILL CANCELLED SUCCESSFULLY..!!")

        sqlCmd = Nothing
        sqlCon.Close() : sqlCon.Dispose() : sqlCon = Nothing

        sqlTrns2 = Nothing
        sqlCmd2 = Nothing
        sqlCon2.Close() : sqlCon2.Dispose() : sqlCon2 = Nothing
        Exit Sub
e1:
        ' Each rollback is guarded with IsNot Nothing, so the handler rolls back only a
        ' transaction that still exists.
        If sqlTrns IsNot Nothing Then sqlTrns.Rollback()
        If sqlTrns2 IsNot Nothing Then sqlTrns2.Rollback()
        If sqlCon IsNot Nothing Then sqlCon.Dispose()
        If sqlCon2 IsNot Nothing Then sqlCon2.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        ' Opening the dropdown on focus shows the bank list without a click.
        ComboBoxEdit18.ShowPopup()
        Exit Sub
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Dim BankListOne As LedList
        ' SelectedIndex is -1 when nothing is chosen, so the index into Items is only taken for a
        ' real selection.
        If ComboBoxEdit18.SelectedIndex < 0 Then Exit Sub
        ' Items hold LedList objects, and ItemData supplies the ledger id kept in BankID.
        BankListOne = CType(ComboBoxEdit18.Properties.Items(ComboBoxEdit18.SelectedIndex), LedList)
        BankID = BankListOne.ItemData
    End Sub


    Private Sub DateEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        ' When the whole date text is selected, the selection is dropped first, so the pressed key
        ' is not applied over the entire text.
        If DateEdit6.SelectionLength = DateEdit6.Text.Length Then
            DateEdit6.SelectionLength = 0
        End If

        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            TextEdit28.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit11.Validating
        ' Blank or space-only text keeps focus in the box.
        If Trim(ComboBoxEdit11.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit11.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        ' The lookup grid is shown on each focus. With no text it is filled with every godown of
        ' the company; otherwise FillByGodownLike gets the typed text.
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

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up and Down move into the grid only when it has rows to pick from.
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' The current godown row supplies both id and name to the current row of
                    ' DataGridView1, so both grids need a current row here.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' The next cell depends on unittypecol: "Multiple" goes to qtyunitcol, and
                    ' "Single" goes to freecol with the dealer option or to pricecol without it.
                    ' Any other value leaves the current cell as it is.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CompSetModule.CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl4.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' An empty grid means there is nothing to pick. The status label, Timer1 and a
                    ' message box report this, and focus returns to the box.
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
        ' The box cannot be left while the lookup grid has no rows.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        PanelControl2.Visible = False
    End Sub
End Class
