' Supports the customer receipt form: it proposes the next receipt reference number, fills the
' receipt picker, and deletes a saved receipt. Deletion runs as one SQL transaction on a single
' command that carries all the parameters. It first frees everything the receipt had settled:
' selected account entries, the paid flags on bills, and the part amounts on ledgers, bills and
' entries. Only after that does it delete the receipt's detail rows, its header and its own
' account entries, because the earlier updates read the detail rows.
Imports System.Data.SqlClient
Imports System.Configuration


Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    'Getting New Recepit Reference Number
    Private Function LoadReceiptNo() As Integer

        ' Takes the highest entryrefno among this company's and year's 'Receipt' rows in transdata
        ' and adds one. For example, a top value of 57 gives 58, and no rows gives 1. If an
        ' exception occurs, a message is shown and the function falls through to return the
        ' default 0.
        Dim RecpNo As Integer = 0
        Dim Num As Integer
        Try
            Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(constring)
                conn.Open()
                Dim mysql As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Receipt" _
                & "' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim cmd As New SqlCommand(mysql, conn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", curacyear)
                Dim MyDataReader = cmd.ExecuteReader()
                If MyDataReader.HasRows Then
                    MyDataReader.Read()
                    Num = Val(MyDataReader("entryrefno") + 1)
                Else
                    Num = 1
                End If
                conn.Close()
                Return Num
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ' Delete Receipt Entries
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Any runtime error after this point jumps to errhandle, which rolls back the transaction
        ' if one was started.
        On Error GoTo errhandle

        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim msgdel As MsgBoxResult

        msgdel = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If msgdel = vbNo Then Exit Sub

        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(constring)
        conn.Open()
        Dim cmd As SqlCommand
        cmd = New SqlCommand
        cmd.Connection = conn
        Dim sqltrans As SqlTransaction
        sqltrans = conn.BeginTransaction
        cmd.Transaction = sqltrans

        ' All statements below reuse this one command, so every query can refer to these
        ' parameters. @ReceiptRefNo comes from the label that shows the loaded receipt's number.
        cmd.Parameters.AddWithValue("@ReceiptID", ReceiptID)
        cmd.Parameters.AddWithValue("@LedgerID", LedgerID)
        cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        cmd.Parameters.AddWithValue("@TransRefNo", TransRefNumber)
        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        cmd.Parameters.AddWithValue("@Year", curacyear)
        cmd.Parameters.AddWithValue("@ReceiptRefNo", Label1.Text)

        ' Clears the selection on directly entered debit entries in this ledger that this receipt
        ' had picked, so another receipt can pick them again.
        cmd.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=@ReceiptID and selvtype='" + "Receipt" + "' and drcr='Dr' and entrydirectly='True' and isselected='True' and ledgerid=@LedgerID and compid=@CompID"
        cmd.ExecuteNonQuery()

        ' Only sales bills with isotherbill='False' lose their link to this receipt and their paid
        ' flag.
        cmd.CommandText = "UPDATE salesbillmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE isotherbill='False' and receiptid=@ReceiptID and compid=@CompID"
        cmd.ExecuteNonQuery()

        ' Rental bills linked to this receipt are unlinked and marked unpaid in the same way.
        cmd.CommandText = "UPDATE rentalmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE receiptid=@ReceiptID and compid=@CompID"
        cmd.ExecuteNonQuery()

        ' Service contract bills linked to this receipt are unlinked and marked unpaid in the same
        ' way.
        cmd.CommandText = "UPDATE sercontractmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE receiptid=@ReceiptID and compid=@CompID"
        cmd.ExecuteNonQuery()


        ' This must run before the custreceiptsub delete below because it reads RecdAmt from those
        ' rows. Only opening-balance lines with no sales bill are subtracted from the ledger's PartAmt.
        cmd.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - CustReceiptSub.RecdAmt" _
            & " FROM LedgerMastYear CROSS JOIN CustReceiptSub WHERE (LedgerMastYear.CompID = @CompID ) AND (LedgerMastYear.LedgerID =@LedgerID) AND (LedgerMastYear.Year =@Year) AND (CustReceiptSub.SalesBillID = 0) AND (custreceiptsub.salesbillrefno = 0) AND (CustReceiptSub.VType = 'Opening') AND (CustReceiptSub.ReceiptID = @ReceiptID)"
        cmd.ExecuteNonQuery()
        ' The bills, rental and service bills and account entries take this receipt's amounts off
        ' their part amounts the same way.
        TakeReceiptOffBills(cmd)

        ' The detail rows are removed only now, because the part-amount updates above join on
        ' them.
        cmd.CommandText = "DELETE FROM custreceiptsub WHERE receiptid=@ReceiptID and compid=@CompID"
        cmd.ExecuteNonQuery()

        ' Also matches the reference number, customer and year, so only the header that is
        ' currently loaded is removed.
        cmd.CommandText = "DELETE from custreceipt WHERE receiptID=@ReceiptID and receiptrefno=@ReceiptRefNo and customerid=@CustomerID and compid=@CompID and year=@Year"
        cmd.ExecuteNonQuery()

        ' Flags each ledger that appears in this receipt's generated account entries as modified.
        ' This must come before the delete below, because the join needs those transdata rows to
        ' still exist.
        cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') AND (TransData.EntryRefno = @TransRefNo) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
        cmd.ExecuteNonQuery()

        ' Removes only the entries the receipt generated (entrydirectly='False') under its
        ' transaction reference number.
        cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@TransRefNo and vouchertype='Receipt" + "' and compid=@CompID and year=@Year"
        cmd.ExecuteNonQuery()

        ' Nothing above takes effect unless every statement succeeds and this commit runs.
        sqltrans.Commit()
        sqltrans = Nothing

        MsgBox("DELETED Successfully..!!", MsgBoxStyle.OkOnly)
        cmd = Nothing
        conn.Close()
        conn.Dispose()

        ' Raises ToolStripButton1's click handler once the connection is already closed.
        Me.ToolStripButton1.PerformClick()

        Exit Sub
errhandle:
        ' Undoes every update and delete made in the transaction, so a partial failure leaves the
        ' receipt and its links unchanged.
        If sqltrans IsNot Nothing Then sqltrans.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ' Loading all Recepit in Combo box1
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' The list is cleared and reloaded from the database each time the box gets focus, so it
        ' reflects receipts added or deleted since the last load.
        Me.ComboBoxEdit1.Properties.Items.Clear()

        Try
            Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(constring)
                conn.Open()
                ' Descending order puts the newest receipt numbers at the top of the list.
                Dim mysql As String = "SELECT receiptrefno FROM custreceipt WHERE compid=@CompID and year=@Year order by receiptrefno DESC"
                Dim cmd As New SqlCommand(mysql, conn)
                cmd.Parameters.AddWithValue("@CompID", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@Year", curacyear)
                Using MyDataReader As SqlDataReader = cmd.ExecuteReader()
                    If MyDataReader.HasRows Then
                        While MyDataReader.Read()
                            Me.ComboBoxEdit1.Properties.Items.Add(MyDataReader("receiptrefno"))
                        End While
                    End If
                End Using
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        ' The popup opens even when the query failed, showing whatever items were added before the
        ' error.
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Text that does not parse as an integer is ignored, so nothing is loaded for it.
        If Integer.TryParse(Me.ComboBoxEdit1.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub
    ''' <summary>
    ''' Takes this receipt's amounts off the part amounts of the bills, rental and service bills and
    ''' account entries it paid, while custreceiptsub still holds them. cmd carries @ReceiptID and @CompID.
    ''' </summary>
    Private Sub TakeReceiptOffBills(ByVal cmd As SqlCommand)
        ' CustReceiptSub.SalesBillID holds the paid item's id whatever its kind, and VType picks
        ' the table it points to. For example, a 'Sales' line with SalesBillID 12 and RecdAmt 500
        ' lowers the PartAmt of sales bill 12 by 500.
        cmd.CommandText = "Update SalesBillMain SET PartAmt = SalesBillMain.PartAmt - CustReceiptSub.RecdAmt FROM SalesBillMain INNER JOIN CustReceiptSub ON SalesBillMain.SalesBillID = CustReceiptSub.SalesBillID WHERE (CustReceiptSub.VType = 'Sales') AND (CustReceiptSub.ReceiptID = @ReceiptID) AND (CustReceiptSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
        ' For 'Rental' lines, the same column is matched against RentalMain.RentalBillID.
        cmd.CommandText = "Update RentalMain SET PartAmt = RentalMain.PartAmt - CustReceiptSub.RecdAmt FROM RentalMain INNER JOIN CustReceiptSub ON RentalMain.RentalBillID = CustReceiptSub.SalesBillID WHERE (CustReceiptSub.VType = 'Rental') AND (CustReceiptSub.ReceiptID = @ReceiptID) AND (CustReceiptSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
        ' For 'Service' lines, it is matched against SerContractMain.ServiceBillID.
        cmd.CommandText = "Update SerContractMain SET PartAmt = SerContractMain.PartAmt - CustReceiptSub.RecdAmt FROM SerContractMain INNER JOIN CustReceiptSub ON SerContractMain.ServiceBillID = CustReceiptSub.SalesBillID WHERE (CustReceiptSub.VType = 'Service') AND (CustReceiptSub.ReceiptID = @ReceiptID) AND (CustReceiptSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
        ' For 'Accounts' lines, it is matched against TransData.TransID, which reduces the part
        ' amount of the account entry that the receipt paid.
        cmd.CommandText = "Update TransData SET PartAmt = TransData.PartAmt - CustReceiptSub.RecdAmt FROM TransData INNER JOIN CustReceiptSub ON TransData.TransID = CustReceiptSub.SalesBillID WHERE (CustReceiptSub.VType = 'Accounts') AND (CustReceiptSub.ReceiptID = @ReceiptID) AND (CustReceiptSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
    End Sub
End Class
