' Deletes a supplier payment, suggests the next payment reference number, and fills and reacts to
' the reference-number combo box on the payment form. The delete uses one connection and one
' transaction. It frees the account entries and purchase bills the payment had claimed and takes
' its paid amounts off the ledger, bill and entry part amounts while the supplierpaymentsub rows
' can still be joined. It then deletes those rows, the payment header and its generated transdata
' rows, and commits. The steps share the form's PaymentID, LedgerID, SupplierID, TransRefNumber,
' MyCompanyID and CurAcYear values.
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Configuration
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns one more than the highest Payment entryrefno for this company and year, or 1 when
    ''' there is none, so a highest value of 41 gives 42; on an exception the message is shown and
    ''' the initial 0 is returned.
    ''' </summary>
    Private Function LoadReceiptNo() As Integer
        LoadReceiptNo = 0
        Try
            Dim RefNo As Integer
            Dim MyConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(MyConnString)
                con.Open()
                Dim str As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Payment' and compid=" & MyCompanyID & " and year=@Year order by entryrefno DESC"
                Dim SqlCom As New SqlCommand(str, con)
                ' A Nothing year is sent as an empty string so the parameter always carries a
                ' value.
                SqlCom.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim SqlR As SqlDataReader = SqlCom.ExecuteReader
                If SqlR.HasRows Then
                    SqlR.Read()
                    RefNo = Val(SqlR.Item("entryrefno") + 1)
                Else
                    RefNo = 1
                End If
                con.Close()
                Return RefNo
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Any failure from here jumps to Err1, which rolls back whatever the transaction has done.
        On Error GoTo Err1
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim result As MsgBoxResult
        result = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim MyConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(MyConnString)
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim SqlTran As SqlTransaction
        ' Every statement below runs in this transaction, so the reversals and deletes either all
        ' commit together or are all rolled back.
        SqlTran = con.BeginTransaction
        cmd.Transaction = SqlTran
        ' These parameters are added once and reused by each CommandText set below; @RefNo comes
        ' from Label1.
        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
        cmd.Parameters.AddWithValue("@RefNo", Label1.Text)
        ' Unmarks the credit entries made directly on this ledger that the payment had selected,
        ' so another payment can select them again.
        cmd.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=" & PaymentID & " and selvtype='Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=" & LedgerID & " and compid=" & MyCompanyID
        cmd.ExecuteNonQuery()

        cmd.CommandText = "UPDATE purbillmain SET PaymentID='0', ispaid='False', paymentrefno='0' WHERE PaymentID=" & PaymentID & " and compid=" & MyCompanyID
        cmd.ExecuteNonQuery()

        ' Opening-balance lines, which have no bill id or bill refno, are taken off the ledger's
        ' yearly PartAmt and clear IsPaymentRecd; PartAmt 500 with PaidAmt 200 leaves 300.
        cmd.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - SupplierPaymentSub.PaidAmt FROM LedgerMastYear CROSS JOIN SupplierPaymentSub WHERE (LedgerMastYear.CompID = " & MyCompanyID & " ) AND (LedgerMastYear.LedgerID =" & LedgerID & ") AND (LedgerMastYear.Year =@Year) AND (SupplierPaymentSub.PurchaseBillID = 0) AND (SupplierPaymentSub.PurBillRefno = 0) AND (SupplierPaymentSub.VType = 'Opening') AND (SupplierPaymentSub.PaymentID = " & PaymentID & ")"
        cmd.ExecuteNonQuery()

        ' The purchase bills and account entries take this payment's amounts off their part amounts
        ' the same way.
        cmd.Parameters.AddWithValue("@PaymentID", PaymentID)
        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        ' Must run before the supplierpaymentsub delete, because both updates read PaidAmt through
        ' joins on those rows.
        TakePaymentOffBills(cmd)

        cmd.CommandText = "DELETE FROM supplierpaymentsub WHERE PaymentID=" & PaymentID & " and compid=" & MyCompanyID
        cmd.ExecuteNonQuery()

        ' The header is matched on reference number, supplier and year as well as PaymentID.
        cmd.CommandText = "DELETE from supplierpayment WHERE PaymentID=" & PaymentID & " and paymentrefno=@RefNo and SupplierID=" & SupplierID & " and compid=" & MyCompanyID & " and year=@Year"
        cmd.ExecuteNonQuery()

        ' Flags ledgers that have this payment's generated transdata rows, and so has to run
        ' before those rows are deleted below.
        cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@Year)"
        cmd.ExecuteNonQuery()

        ' Only the generated rows are removed; directly entered rows stay and were unmarked at the
        ' start.
        cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Payment' and compid=" & MyCompanyID & " and year=@Year"
        cmd.ExecuteNonQuery()

        SqlTran.Commit()
        SqlTran = Nothing
        MsgBox("DELETED Successfully..!!")
        cmd = Nothing
        con.Close()
        con.Dispose()
        ToolStripButton1.PerformClick()

Exit Sub
Err1:
        ' SqlTran is Nothing if the failure came before BeginTransaction, and its Connection is
        ' Nothing once it has been committed or rolled back, so rollback runs only on a live
        ' transaction.
        If SqlTran IsNot Nothing AndAlso SqlTran.Connection IsNot Nothing Then SqlTran.Rollback()
        If con IsNot Nothing Then con.Dispose()

        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' The list is rebuilt on every focus with the payment reference numbers for this company and
    ''' year, highest first, and the popup opens even when the query fails.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.Properties.Items.Clear()
        Try
            Dim Sqlstr As String
            Dim MyConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(MyConnString)
                con.Open()

                Sqlstr = "SELECT paymentrefno FROM supplierpayment WHERE compid=" & Val(MyCompanyID) & " and year=@Year order by paymentrefno DESC"

                Dim SqlC As New SqlCommand(Sqlstr, con)
                SqlC.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim SqldR As SqlDataReader
                SqldR = SqlC.ExecuteReader

                Using SqldR
                    If SqldR.HasRows Then
                        While SqldR.Read
                            ComboBoxEdit1.Properties.Items.Add(SqldR.Item("paymentrefno"))

                        End While
                    End If
                End Using
                con.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        Dim SelRefno As Integer
        ' Text that is not a whole number is ignored; a valid number loads that payment with 0 as
        ' the second argument.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub
    ''' <summary>
    ''' Takes this payment's amounts off the part amounts of the purchase bills and account entries it
    ''' paid, while supplierpaymentsub still holds them. cmd carries @PaymentID and @CompID.
    ''' </summary>
    Private Sub TakePaymentOffBills(ByVal cmd As SqlCommand)
        ' Purchase lines link to bills through PurchaseBillID, so a bill with PartAmt 1000 and
        ' PaidAmt 400 drops to 600.
        cmd.CommandText = "Update PurBillMain SET PartAmt = PurBillMain.PartAmt - SupplierPaymentSub.PaidAmt FROM PurBillMain INNER JOIN SupplierPaymentSub ON PurBillMain.PurBillID = SupplierPaymentSub.PurchaseBillID WHERE (SupplierPaymentSub.VType = 'Purchase') AND (SupplierPaymentSub.PaymentID = @PaymentID) AND (SupplierPaymentSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
        ' For Accounts lines the PurchaseBillID column holds a TransData TransID, which is why the
        ' join uses it.
        cmd.CommandText = "Update TransData SET PartAmt = TransData.PartAmt - SupplierPaymentSub.PaidAmt FROM TransData INNER JOIN SupplierPaymentSub ON TransData.TransID = SupplierPaymentSub.PurchaseBillID WHERE (SupplierPaymentSub.VType = 'Accounts') AND (SupplierPaymentSub.PaymentID = @PaymentID) AND (SupplierPaymentSub.CompID = @CompID)"
        cmd.ExecuteNonQuery()
    End Sub
End Class
