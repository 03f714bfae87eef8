' Deletes a rental bill along with its accounting and stock records, and also handles the form's
' close button and a combo box's keyboard flow. The delete handler checks the user's right and
' asks for confirmation. It then opens two connections, the main database from the app config and
' the stock database from GeneralSetting, each with its own transaction. Bill rows are removed
' child-first, and ledgers linked through TransData are flagged modified before those TransData
' rows go. Both transactions then commit in turn, and ToolStripButton1 is clicked from code.
Imports easyaccount
Imports System.Data.SqlClient
Imports System.Configuration

Namespace Global.easyaccount
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives focus when Enter or Tab is pressed in ComboBoxEdit10.
    ''' </summary>
    Friend WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit


    ''' <summary>
    ''' Deletes only when IsPaid is False; when it is True, both transactions commit with nothing
    ''' run, no message shows, and ToolStripButton1 is still clicked.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
10:     On Error GoTo Errhand
20:     If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
30:         MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
40:         Exit Sub
50:     End If
60:     Dim ans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
70:     If ans = MsgBoxResult.No Then Exit Sub
80:     Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
90:     Dim Con As New SqlConnection(ConStr)
100:     Con.Open()
110:    Dim Cmd As New SqlCommand
120:    Cmd.Connection = Con
130:    Dim Tran As SqlTransaction = Con.BeginTransaction
140:    Cmd.Transaction = Tran

150:    Dim StockConStr As String = GeneralSetting.StockConStr
160:    Dim StockCon As New SqlConnection(StockConStr)
170:    StockCon.Open()
180:    Dim StockCmd As New SqlCommand
190:    StockCmd.Connection = StockCon
200:    Dim StockTran As SqlTransaction = StockCon.BeginTransaction
210:    StockCmd.Transaction = StockTran

220:    If IsPaid = False Then
            ' These parameters are added once and shared by every statement below, which only
            ' swaps CommandText; the ledger update must run before the TransData delete because it
            ' finds ledgers through those same TransData rows.
            Cmd.Parameters.AddWithValue("@RentalBillID", Me.RentalBillID)
            ' Val reads the leading number of the text, so "12A" gives 12 and empty or non-numeric
            ' text gives 0, which the deletes then filter on.
            Cmd.Parameters.AddWithValue("@RefNo", Val(Me.TextEdit26.Text))
            Cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' A missing current year is sent as an empty string rather than Nothing.
            Cmd.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, String.Empty))
            Cmd.Parameters.AddWithValue("@TransRef", TransRefNumber)
            Cmd.Parameters.AddWithValue("@VoucherName", Me.ComboBoxEdit11.Text)
            ' Added even when ExJournalNumber is 0, though only the expense journal delete uses
            ' it.
            Cmd.Parameters.AddWithValue("@ExJournal", ExJournalNumber)
230:        Cmd.CommandText = "DELETE from RentalDetail WHERE RentalBillID=@RentalBillID" & _
                              " and RentalBillRefNo=@RefNo and compid=@CompID" & _
                              " and year=@Year"
240:        Cmd.ExecuteNonQuery()

250:        Cmd.CommandText = "DELETE from RentalSub WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RefNo and compid=@CompID and year=@Year"
260:        Cmd.ExecuteNonQuery()

270:        Cmd.CommandText = "DELETE from RentalMain WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RefNo and compid=@CompID and year=@Year"
280:        Cmd.ExecuteNonQuery()
290:        Cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Rental') AND (TransData.EntryRefno = @TransRef) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
300:        Cmd.ExecuteNonQuery()
310:        Cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@TransRef and vouchername=@VoucherName and vouchertype='Rental' and compid=@CompID and year=@Year"
320:        Cmd.ExecuteNonQuery()
            'Delete from ExpenseJournal
330:        If ExJournalNumber > 0 Then
340:            Cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@ExJournal and vouchername='Journal' and vouchertype='Journal' and compid=@CompID and year=@Year"
350:            Cmd.ExecuteNonQuery()
360:        End If

370:        If GeneralSetting.IsSingleStkSystem = True Then
                ' The stock delete uses its own command on the stock connection, so it needs its
                ' own parameter set and commits under StockTran separately.
                StockCmd.Parameters.AddWithValue("@CompName", If(GeneralSetting.MyCompanyName, String.Empty))
                StockCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                StockCmd.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, String.Empty))
                StockCmd.Parameters.AddWithValue("@RentalBillID", RentalBillID)
380:            StockCmd.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=@CompID and year=@Year and transtype='Rental Bill' and transid=@RentalBillID"
390:            StockCmd.ExecuteNonQuery()
400:        End If

420:    End If

430:    Tran.Commit()
435:    Tran = Nothing
440:    StockTran.Commit()
445:    StockTran = Nothing
446:    If IsPaid = False Then MsgBox("Deleted Successfully..!!")
450:    Tran = Nothing
460:    Cmd = Nothing
470:    Con.Close()
480:    Con.Dispose()
490:    StockTran = Nothing
500:    StockCmd = Nothing
510:    StockCon.Close()
520:    StockCon.Dispose()
530:    Me.ToolStripButton1.PerformClick()
540:    Exit Sub
' Tran and StockTran are set to Nothing once committed, so only uncommitted transactions roll
' back; an error after the main commit rolls back the stock side while the main deletions stay.
Errhand:
550:    If Tran IsNot Nothing Then Tran.Rollback()
560:    If StockTran IsNot Nothing Then StockTran.Rollback()
570:    MsgBox(Err.Number & " - " & Err.Description)
575:    If Con IsNot Nothing Then Con.Dispose()
576:    If StockCon IsNot Nothing Then StockCon.Dispose()
580: End Sub


    ' Calls GeneralSetting's two release routines before disposing the form, so they run whenever
    ' this button closes it.
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        GeneralSetting.ReleaseSalesDC()
        GeneralSetting.ReleaseSalesBills()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opening the popup on focus lets the user pick a value straight away.
    ''' </summary>
    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        Me.ComboBoxEdit10.ShowPopup()
    End Sub
    ''' <summary>
    ''' Uses KeyDown so both Enter and Tab move on to ComboBoxEdit19.
    ''' </summary>
    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit19.Focus()
        End If
    End Sub

End Class
End Namespace
