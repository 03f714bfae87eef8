' Recalls saved purchase vouchers for the current company and accounting year so they can be
' viewed or deleted. Clicking a dropdown refills it from transdata each time: entry numbers newest
' first, the ledgers used in purchases, and the entry numbers for one ledger. Picking an entry
' number loads all its transdata rows into DataGridView1 at two grid rows per line, one for the
' posting and one for that ledger's current balance, and sets form values such as Label3,
' ComboBoxEdit7 and DirectEntry. The delete button works from those loaded values, removes the
' rows inside one transaction, then raises ToolStripSplitButton1's click.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Math
#End Region

Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is rebuilt on every click, so entries saved since the last open appear. Grouping
    ''' collapses the many transdata rows of one entry into one number, and descending order puts
    ''' the latest first. Clear runs only when rows come back, so an empty result leaves the old
    ''' items in place.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        Try
            Dim smycon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(smycon)
            MyCon.Open()
            Dim mySqlCmd As New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Purchase' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", MyCon)
            ' A Nothing year is swapped for an empty string so the parameter always carries a
            ' value.
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = mySqlCmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit4.Properties.Items.Clear()
                While dr.Read = True
                    ComboBoxEdit4.Properties.Items.Add(dr("entryrefno"))
                End While
            End If
            End Using
        Catch ex As Exception
            ' Inside a Catch, VB fills the Err object from the caught exception, so these show
            ' that exception's details.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub
    ''' <summary>
    ''' Although named Button1, this handler is wired to SimpleButton2. It hides GroupControl5 and
    ''' returns focus to the date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Uses On Error GoTo rather than Try, so any failure after this point jumps to tran_Err. The
    ''' connection and transaction are opened before the rights check, which is why that early exit
    ''' must roll back and close by hand. The entry to delete is identified by Label3 and
    ''' ComboBoxEdit7 as last filled by a load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo tran_Err
        Dim iAns As MsgBoxResult
        iAns = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If iAns <> MsgBoxResult.Yes Then Exit Sub

        Dim strcon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New SqlConnection(strcon)

        Dim myCommand As New SqlCommand
        cn.Open()
        myCommand.Connection = cn
        ' All three statements below share this transaction, so a failure in any of them undoes
        ' the others through tran_Err.
        Dim myTrans As SqlTransaction = cn.BeginTransaction()
        myCommand.Transaction = myTrans

        If DirectEntry = True Then
            ' Rights are looked up by this form's name and the "RDelete" right.
            If HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback() : cn.Close() : cn.Dispose()
                Exit Sub
            End If

            ' Parameters are bound once. Each statement below only swaps CommandText and reuses
            ' the same parameter set.
            myCommand.Parameters.AddWithValue("@entryrefno", Label3.Text)
            myCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            myCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' Must run before the transdata delete. It joins on transdata to find every ledger
            ' this entry touched and sets IsModified to 'True' on each, so once those rows are
            ' gone the join would match nothing.
            myCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            myCommand.ExecuteNonQuery()
            ' Detail rows in transdatasub go first, then the transdata rows. This statement does
            ' not filter on entrydirectly, while the next one does.
            myCommand.CommandText = "DELETE from transdatasub WHERE entryrefno=@entryrefno and vouchertype='Purchase' and vouchername=@vouchername and compid=@compid and year=@year"
            myCommand.ExecuteNonQuery()
            ' The entrydirectly='True' filter keeps rows posted from elsewhere, even when they
            ' share this entry number.
            myCommand.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Purchase' and vouchername=@vouchername and compid=@compid and year=@year"
            myCommand.ExecuteNonQuery()
        Else
            ' For entries posted by the inventory section no statement runs. The status label is
            ' set, Timer1 is enabled, and a message explains why.
            ToolStripStatusLabel1.Text = "THIS PURCHASE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS PURCHASE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        ' Commit runs on both branches. On the inventory branch the transaction holds no
        ' statements.
        myTrans.Commit()
        If DirectEntry = True Then MsgBox("Deleted Successfully..!!")

        myTrans = Nothing
        myCommand = Nothing
        cn.Close()
        cn.Dispose()

        ' Raises ToolStripSplitButton1's click as if the user had pressed it, after the connection
        ' is already closed.
        Me.ToolStripSplitButton1.PerformClick()

        ' Keeps the success path from falling through into the error label.
        Exit Sub
tran_Err:
        ' myTrans is set to Nothing only after Commit. A failure before that point rolls back, but
        ' a failure later, such as in the PerformClick above, skips the rollback.
        If myTrans IsNot Nothing Then myTrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        ' In a single-line If, both colon-separated statements belong to the condition.
        If cn IsNot Nothing Then cn.Close() : cn.Dispose()
    End Sub

    ''' <summary>
    ''' Lists each distinct ledger name and id pair found in purchase rows, wrapping each in a
    ''' LedList so the id travels with the name. ComboBoxEdit6 is cleared too, so entry numbers left
    ''' from a previously chosen ledger disappear. If nothing is found, neither list is touched.
    ''' </summary>
    Private Sub ComboBoxEdit5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.Click
        Try
            Dim smycon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(smycon)
            MyCon.Open()
            Dim mySqlCmd As New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Purchase' and year=@year and compid=@compid group by ledgername, ledgerid", MyCon)
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = mySqlCmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit5.Properties.Items.Clear()
                ComboBoxEdit6.Properties.Items.Clear()
                While dr.Read = True
                    ComboBoxEdit5.Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                End While
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.Click
        ' The ledger text is only checked for being empty. The query filters on the form's
        ' SelLedID value, not on that text.
        If ComboBoxEdit5.Text = "" Then Exit Sub
        Try
            Dim smycon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(smycon)
            MyCon.Open()
            ' No ORDER BY here, so entry numbers arrive in whatever order the server returns them.
            Dim mySqlCmd As New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Purchase' and year=@year and compid=@compid group by entryrefno", MyCon)
            mySqlCmd.Parameters.AddWithValue("@ledgerid", SelLedID)
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = mySqlCmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit6.Properties.Items.Clear()
                While dr.Read = True
                    ComboBoxEdit6.Properties.Items.Add(dr("entryrefno"))
                End While
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        Try
            ' Each entry line fills two grid rows, so i ends at twice the line count.
            Dim i As Integer = 0
            Dim CurLedBal As Decimal = 0
            Dim CurLedBalDrCr As String = ""
            Dim smycon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(smycon)
            MyCon.Open()
            Dim mySqlCmd As New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Purchase' and year=@year and compid=@compid order by slno", MyCon)
            ' Val reads leading digits, so "12a" queries entry 12 and "abc" queries entry 0, which
            ' normally finds nothing and shows the not-found message.
            mySqlCmd.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit6.Text))
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = mySqlCmd.ExecuteReader
            If dr.HasRows = True Then
                ' The grid is cleared only after rows are confirmed, so a miss keeps the previous
                ' entry on screen.
                DataGridView1.Rows.Clear()
                While dr.Read = True
                    ' Header fields are rewritten on every row, so the last row's values win.
                    ' Narration and refno below work the same way.
                    Label3.Text = dr("entryrefno")
                    DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                    DirectEntry = dr("entrydirectly")
                    ComboBoxEdit7.Text = dr("vouchername")
                    DataLoad = True
                    With DataGridView1
                        .Rows.Add()
                        ' DrTo and CrBy keep the last label seen for each side, with "To" and "By"
                        ' accepted alongside "Dr" and "Cr". The comparison is trimmed, but the
                        ' stored value keeps its original spacing.
                        If Trim(dr("DrCr")) = "Dr" Or Trim(dr("DrCr")) = "To" Then
                            DrTo = dr("DrCr")
                        ElseIf Trim(dr("DrCr")) = "Cr" Or Trim(dr("DrCr")) = "By" Then
                            CrBy = dr("DrCr")
                        End If
                        .Item("DrCrcol", i).Value = dr("DrCr")
                        .Item("detailscol", i).Value = dr("ledgername")
                        .Item("taxtypecol", i).Value = dr("taxtype")
                        .Item("taxpercol", i).Value = dr("taxper")
                        ' Only one amount is shown per line. If debit is above zero, credit is
                        ' ignored, and if both are zero neither cell gets a value.
                        If dr("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(dr("debit"), CSGenDecNos)
                        ElseIf dr("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(dr("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", i).Value = dr("ledgerid")
                        TextEdit4.Text = dr("narration")
                        Me.TextEdit14.Text = dr("refno")

                        ' Lines with a tax type record it in PurchaseTax, the last one seen
                        ' winning, and fetch their tax details by this row's transid and entry
                        ' number.
                        If dr("taxtype") <> "" Then
                            PurchaseTax = dr("taxtype")
                            GetSTExciseDetails(dr("transid"), dr("entryrefno"))
                        End If

                        i = i + 1
                        ' Second row for this line: the ledger's current balance.
                        .Rows.Add()

                        If ShowBalOnEntryDate = True Then
                            ' The balance date is the entry's own date when ShowBalOnEntryDate is
                            ' set, otherwise CSToDate. The loop keeps the last pair, where the key
                            ' is the amount and the value is the Dr/Cr side.
                            Dim dc As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In dc
                                ' Format gives a string that converts back into a Decimal, which
                                ' rounds the amount to CSGenDecNos. For example, with a
                                ' two-decimal pattern, 1234.567 becomes 1234.57.
                                CurLedBal = Format(kvp.Key, CSGenDecNos)
                                CurLedBalDrCr = kvp.Value
                            Next
                        Else
                            Dim dc As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In dc
                                CurLedBal = Format(kvp.Key, CSGenDecNos)
                                CurLedBalDrCr = kvp.Value
                            Next
                        End If

                        ' Shows text such as "Cur Bal : 1500.00 Dr" in the details column. The
                        ' amount and side are also stored separately in curamt and curDrCr.
                        .Item("detailscol", i).Value = "Cur Bal : " & Format(CurLedBal, CSGenDecNos) & " " & CurLedBalDrCr
                        .Item("curamt", i).Value = Format(CurLedBal, CSGenDecNos)
                        .Item("curDrCr", i).Value = CurLedBalDrCr

                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta

                        i = i + 1
                    End With
                End While
                ' DataLoad is True only while grid rows are being added.
                DataLoad = False
            Else
                MessageBox.Show("PURCHASE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit6.Text = ""
                ComboBoxEdit6.Focus()
                Exit Sub
            End If
            DateEdit1.Focus()
            mySqlCmd = Nothing
            MyCon.Close()
            MyCon.Dispose()
            dr.Close()
            ' GroupControl1 is shown only after a successful load.
            Me.GroupControl1.Visible = True
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            ' Any exception is reported twice, once with its details and once as the not-found
            ' message.
            MessageBox.Show("PURCHASE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the ComboBoxEdit6 path, which uses Val, this one parses strictly and hands the
    ''' loading to ExDataLoad.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit4.Text, SelRefno) Then ExDataLoad(SelRefno)
    End Sub

    ''' <summary>
    ''' Loads one entry by number exactly as the ComboBoxEdit6 handler does. It differs in also
    ''' setting modkey, clearing the grid's current cell afterwards, and choosing where focus goes
    ''' from how many voucher names exist.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefNo As Integer)
        Try
            Dim i As Integer = 0
            Dim CurLedBal As Decimal = 0
            Dim CurLedBalDrCr As String = ""
            Dim smycon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(smycon)
            MyCon.Open()
            Dim mySqlCmd As New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Purchase' and year=@year and compid=@compid order by slno", MyCon)
            mySqlCmd.Parameters.AddWithValue("@entryrefno", ExEntryRefNo)
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = mySqlCmd.ExecuteReader
            If dr.HasRows = True Then
                DataGridView1.Rows.Clear()
                While dr.Read = True
                    Label3.Text = dr("entryrefno")
                    DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                    DirectEntry = dr("entrydirectly")
                    ComboBoxEdit7.Text = dr("vouchername")
                    DataLoad = True
                    ' modkey is set True for each row read and is not reset in this method.
                    modkey = True

                    With DataGridView1
                        .Rows.Add()
                        If Trim(dr("DrCr")) = "Dr" Or Trim(dr("DrCr")) = "To" Then
                            DrTo = dr("DrCr")
                        ElseIf Trim(dr("DrCr")) = "Cr" Or Trim(dr("DrCr")) = "By" Then
                            CrBy = dr("DrCr")
                        End If
                        .Item("DrCrcol", i).Value = dr("DrCr")
                        .Item("detailscol", i).Value = dr("ledgername")
                        .Item("taxtypecol", i).Value = dr("taxtype")
                        .Item("taxpercol", i).Value = dr("taxper")
                        If dr("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(dr("debit"), CSGenDecNos)
                        ElseIf dr("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(dr("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", i).Value = dr("ledgerid")
                        TextEdit4.Text = dr("narration")
                        Me.TextEdit14.Text = dr("refno")

                        If dr("taxtype") <> "" Then
                            PurchaseTax = dr("taxtype")
                            GetSTExciseDetails(dr("transid"), dr("entryrefno"))
                        End If

                        i = i + 1
                        .Rows.Add()
                        If ShowBalOnEntryDate = True Then
                            Dim dc As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In dc
                                CurLedBal = Format(kvp.Key, CSGenDecNos)
                                CurLedBalDrCr = kvp.Value
                            Next
                        Else
                            Dim dc As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In dc
                                CurLedBal = Format(kvp.Key, CSGenDecNos)
                                CurLedBalDrCr = kvp.Value
                            Next
                        End If

                        .Item("detailscol", i).Value = "Cur Bal : " & Format(CurLedBal, CSGenDecNos) & " " & CurLedBalDrCr
                        .Item("curamt", i).Value = Format(CurLedBal, CSGenDecNos)
                        .Item("curDrCr", i).Value = CurLedBalDrCr

                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta

                        i = i + 1
                    End With
                End While
                DataLoad = False
                ' Leaves no grid cell active once all rows are added.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("PURCHASE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If
            ' Focus goes to the voucher-name list when there is more than one name to choose from,
            ' otherwise to the reference field.
            If ComboBoxEdit7.Properties.Items.Count > 1 Then ComboBoxEdit7.Focus() Else TextEdit14.Focus()
            mySqlCmd = Nothing
            MyCon.Close()
            MyCon.Dispose()
            dr.Close()
            Me.GroupControl1.Visible = True
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            ' As in the other loader, every exception here also shows the not-found message.
            MessageBox.Show("PURCHASE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


End Class
