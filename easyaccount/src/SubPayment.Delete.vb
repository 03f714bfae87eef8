' Lets a user delete a sub payment voucher and browse existing ones, and can compute the next 'Sub
' Payment' entry number. All database work uses the connection string from the app settings and is
' scoped to the current company and accounting year. A deletion first undoes what the payment
' changed in other tables, then removes the payment's own rows, all inside one transaction. The
' reference-number combo box reloads its list every time it gets focus, and picking a numeric
' entry loads that payment through LoadExData.
Imports System.Data.SqlClient


Imports DevExpress.Utils

Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraEditors
Imports System.Configuration


Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns one more than the highest 'Sub Payment' entryrefno in transdata for this company and
    ''' year, or 1 when there is none. For example, a top entryrefno of 41 gives 42. If any step
    ''' throws, the error is shown and the function returns its initial 0.
    ''' </summary>
    Private Function LoadReceiptNo() As Integer
        LoadReceiptNo = 0
        Dim Rno As Integer = 0
        Dim Tmp As Integer
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
      
        Try
            Using ConnLocal As New System.Data.SqlClient.SqlConnection(MyConnectionString)
                ConnLocal.Open()
                Dim TmpStr As String
                TmpStr = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Sub Payment' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim SqlCom As New SqlCommand(TmpStr, ConnLocal)
                SqlCom.Parameters.AddWithValue("@CompID", MyCompanyID)
                SqlCom.Parameters.AddWithValue("@Year", CurAcYear)
                Dim MyDataReader As SqlDataReader
                MyDataReader = SqlCom.ExecuteReader()
                If MyDataReader.HasRows = True Then
                    MyDataReader.Read()
                    ' The +1 is applied to the column value before Val converts the result.
                    Tmp = Val(MyDataReader.Item("entryrefno") + 1)
                    Rno = Tmp
                Else
                    Rno = 1
                End If
                ConnLocal.Close()
            End Using
            Return Rno
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error GoTo ERR1

        ' The rights check runs before the confirmation prompt, so a user without rights is never
        ' asked to confirm.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim choice As MsgBoxResult
        choice = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If choice = vbNo Then Exit Sub

        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' On Error GoTo sends any failure from here on to ERR1, which rolls back whatever these
        ' statements have done so far.
        Dim conn As New SqlConnection(MyConnectionString)
        conn.Open()
        Dim SqlCom As New SqlCommand
        SqlCom.Connection = conn
        Dim SqlRef As SqlTransaction
        SqlRef = conn.BeginTransaction
        SqlCom.Transaction = SqlRef
        ' Every parameter is added once and shared by all the command texts below. Each statement
        ' uses only the ones it names.
        SqlCom.Parameters.AddWithValue("@PaymentID", PaymentID)
        SqlCom.Parameters.AddWithValue("@LedgerID", LedgerID)
        SqlCom.Parameters.AddWithValue("@CompID", MyCompanyID)
        SqlCom.Parameters.AddWithValue("@Year", CurAcYear)
        SqlCom.Parameters.AddWithValue("@PaymentRefNo", Label1.Text)
        SqlCom.Parameters.AddWithValue("@ContractorID", ContractorID)
        SqlCom.Parameters.AddWithValue("@TransRefNumber", TransRefNumber)

        ' Releases directly entered credit rows of this ledger that this payment had marked as
        ' selected, so they can be chosen again.
        SqlCom.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=@PaymentID and selvtype='Sub Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=@LedgerID and compid=@CompID"
        SqlCom.ExecuteNonQuery()
        ' Unlinks every sub bill tied to this payment and marks it unpaid.
        SqlCom.CommandText = "UPDATE Subbillmain SET PaymentID='0', ispaid='False', paymentrefno='0' WHERE PaymentID=@PaymentID and compid=@CompID"
        SqlCom.ExecuteNonQuery()
        ' Takes what this payment paid on each sub bill off the bill's part amount. Runs before
        ' the SubPaymentSub rows are deleted because it reads their PaidAmt.
        SqlCom.CommandText = "Update SubBillMain SET PartAmt = SubBillMain.PartAmt - SubPaymentSub.PaidAmt FROM SubBillMain INNER JOIN SubPaymentSub ON SubBillMain.SubBillID = SubPaymentSub.SubBillID WHERE (SubPaymentSub.VType = 'Sub Order') AND (SubPaymentSub.PaymentID = @PaymentID) AND (SubBillMain.CompID = @CompID)"
        SqlCom.ExecuteNonQuery()
        ' Also reads SubPaymentSub, so it too must run before the delete below. It reduces the
        ' ledger's yearly PartAmt only when the payment has an 'Opening' detail row whose bill ID
        ' and bill ref number are both 0.
        SqlCom.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - SubPaymentSub.PaidAmt FROM LedgerMastYear CROSS JOIN SubPaymentSub WHERE (LedgerMastYear.CompID = @CompID ) AND (LedgerMastYear.LedgerID =@LedgerID) AND (LedgerMastYear.Year =@Year) AND (SubPaymentSub.SubBillID = 0) AND (SubPaymentSub.SubBillRefno = 0) AND (SubPaymentSub.VType = 'Opening') AND (SubPaymentSub.PaymentID = @PaymentID)"
        SqlCom.ExecuteNonQuery()
        SqlCom.CommandText = "DELETE FROM SubPaymentSub WHERE PaymentID=@PaymentID and compid=@CompID"
        SqlCom.ExecuteNonQuery()
        ' Deletes the header only if the ref number shown in Label1, the contractor, company and
        ' year all match as well.
        SqlCom.CommandText = "DELETE from SubPayment WHERE PaymentID=@PaymentID and paymentrefno=@PaymentRefNo and ContractorID=@ContractorID and compid=@CompID and year=@Year"
        SqlCom.ExecuteNonQuery()
        ' Marks the ledgers touched by this payment's generated transdata rows as modified. It
        ' joins on those rows, so it has to run before they are deleted.
        SqlCom.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sub Payment') AND (TransData.EntryRefno = @TransRefNumber) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
        SqlCom.ExecuteNonQuery()
        SqlCom.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@TransRefNumber and vouchername='Sub Payment' and vouchertype='Sub Payment' and compid=@CompID and year=@Year"
        SqlCom.ExecuteNonQuery()
        ' Nothing is saved until Commit, so a failure in any statement above leaves every table
        ' unchanged.
        SqlRef.Commit()
        MsgBox("DELETED Successfully..!!")
        ' Clearing SqlRef after the commit means a later error that jumps to ERR1 cannot call
        ' Rollback on the finished transaction.
        SqlRef = Nothing
        SqlCom = Nothing
        conn.Close()
        conn.Dispose()
        ToolStripButton1.PerformClick()
Exit Sub
ERR1:
        ' SqlRef is still Nothing if the failure happened before BeginTransaction, and in that
        ' case there is nothing to roll back.
        If SqlRef IsNot Nothing Then SqlRef.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Clears and refills the list on every focus, newest ref number first, so payments added or
    ''' deleted since the last visit show up. The popup opens even if the query failed.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.Properties.Items.Clear()
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Try
            Using ConnLocal As New System.Data.SqlClient.SqlConnection(MyConnectionString)
                ConnLocal.Open()
                Dim TmpStr As String
                TmpStr = "SELECT paymentrefno FROM SubPayment WHERE compid=@CompID and year=@Year order by paymentrefno DESC"
                Dim SqlCom As New SqlCommand(TmpStr, ConnLocal)
                SqlCom.Parameters.AddWithValue("@CompID", MyCompanyID)
                SqlCom.Parameters.AddWithValue("@Year", CurAcYear)
                Dim dr As SqlDataReader
                dr = SqlCom.ExecuteReader()
                Using dr
                    If dr.HasRows = True Then

                        While dr.Read
                            ComboBoxEdit1.Properties.Items.Add(dr("paymentrefno"))
                        End While

                    End If
                End Using
                ConnLocal.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Text that does not parse as an integer is ignored, so LoadExData is not called for it.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub
End Class
