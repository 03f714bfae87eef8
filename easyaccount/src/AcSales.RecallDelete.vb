' Recalls saved Sales entries from transdata into the voucher form and deletes them. Clicking the
' dropdowns fills lists of entry numbers, of ledgers, and of entry numbers for one ledger. Each
' list is filtered by the voucher name in ComboBoxEdit7, CurAcYear and MyCompanyID. Picking an
' entry number runs a load that clears DataGridView1, fills the header controls and sets
' DirectEntry, DrTo, CrBy and SalesTax. The delete button then acts on the entry number the load
' left in Label3, using the DirectEntry flag it set. So a load must come before a delete, and the
' delete runs its three statements inside one transaction.
Imports System.Data.SqlClient
Imports easyaccount.LedList
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The list is rebuilt on every click. Grouping by entryrefno gives one item per entry, even
    ''' though an entry spans several transdata rows, and DESC puts the highest number first.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click

        Try

            Dim sql As String
            Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
            acConnection.Open()
            sql = "SELECT entryrefno FROM transdata WHERE vouchername=@vouchername and vouchertype='Sales' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC"
            Dim acCommand As SqlCommand = New SqlCommand(sql, acConnection)
            acCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            acCommand.Parameters.AddWithValue("@year", CurAcYear)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Reader As SqlDataReader = acCommand.ExecuteReader

            ' Clear runs only when rows exist, so a query that finds nothing leaves the previous
            ' items in the list.
            If Reader.HasRows = True Then
                ComboBoxEdit4.Properties.Items.Clear()
                While Reader.Read()
                    ComboBoxEdit4.Properties.Items.Add(Reader.Item("entryrefno"))
                End While
            End If
            acConnection.Close()

        Catch ex As Exception
            ' Inside a Catch, VB fills Err from the caught exception, so Description and Number
            ' describe ex.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' This handler is wired to SimpleButton2, not Button1. It hides GroupControl5 and sends focus
    ''' back to the date editor.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Any failure from here on jumps to lineerr, which rolls back and disposes whatever has
        ' been created.
        On Error GoTo lineerr

        Dim msgresult As MsgBoxResult
        ' The confirmation comes before the connection is opened, so answering No does no database
        ' work.
        msgresult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If msgresult = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
        acConnection.Open()

        Dim acCommand As SqlCommand = New SqlCommand
        acCommand.Connection = acConnection

        ' The transaction starts before the rights and direct-entry checks. That is why both
        ' refusal branches below roll back and dispose before Exit Sub.
        Dim acTrans As SqlTransaction = acConnection.BeginTransaction()
        acCommand.Transaction = acTrans

        ' DirectEntry holds the entrydirectly value of the last row the load read. Only entries
        ' flagged True can be deleted here; others get the status text and a message and are left
        ' alone.
        If DirectEntry = True Then

            'Rights Checking
            Dim rights As String = "RDelete"
            ' Access is checked with this form's Name and the right "RDelete".
            If HaveRight(Me.Name, rights) = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                acTrans.Rollback()
                acConnection.Dispose()
                Exit Sub
            End If

            ' Label3 holds the entryrefno written by the last load. The same command and parameter
            ' set serve all three statements; only CommandText changes.
            acCommand.Parameters.AddWithValue("@entryrefno", Label3.Text)
            acCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            acCommand.Parameters.AddWithValue("@year", CurAcYear)

            ' This update must run before the deletes, because its join needs the TransData rows
            ' that the later DELETE removes. It flags every ledger that appears in the entry's
            ' direct Sales rows as modified. Unlike the two deletes, it does not filter by
            ' vouchername.
            acCommand.CommandText = ("Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)")
            acCommand.ExecuteNonQuery()
            ' The transdatasub rows for the entry go first, then the transdata rows. Both run in
            ' the same transaction, so they commit together or not at all.
            acCommand.CommandText = "DELETE from transdatasub WHERE entryrefno=@entryrefno and vouchertype='Sales' and vouchername=@vouchername and compid=@compid and year=@year"
            acCommand.ExecuteNonQuery()
            ' Only rows with entrydirectly='True' are removed, matching the rule checked above.
            acCommand.CommandText = "DELETE from transdata WHERE vouchername=@vouchername and entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Sales' and compid=@compid and year=@year"
            acCommand.ExecuteNonQuery()

        Else
            ToolStripStatusLabel1.Text = "THIS SALES ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS SALES ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            acTrans.Rollback()
            acConnection.Dispose()
            Exit Sub
        End If

        ' The commit is reached only when all three statements have run without raising an error.
        acTrans.Commit()
        MsgBox("Deleted Successfully..!!")
        ' acTrans is cleared after the commit. An error raised later, for example inside the
        ' PerformClick handler, therefore skips the rollback in lineerr.
        acTrans = Nothing
        acCommand = Nothing
        acConnection.Close()
        acConnection.Dispose()

        ' This runs ToolStripSplitButton1's Click handler once the delete is committed.
        ToolStripSplitButton1.PerformClick()

        ' Exit Sub keeps the success path from falling through into the lineerr block.
        Exit Sub
lineerr:
        ' If the error comes before BeginTransaction, acTrans is still Nothing and no rollback is
        ' tried.
        If acTrans IsNot Nothing Then acTrans.Rollback()
        If acConnection IsNot Nothing Then acConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Each ledger used in this voucher's Sales rows becomes a LedList item that holds both name
    ''' and id. ComboBoxEdit6 is cleared too, because its entry numbers depend on the ledger chosen
    ''' here.
    ''' </summary>
    Private Sub ComoBoxEdit5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.Click

        Try
            Dim sql As String
            Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
            acConnection.Open()
            sql = "SELECT ledgername, ledgerid FROM transdata WHERE vouchername=@vouchername and vouchertype='Sales' and year=@year and compid=@compid group by ledgername, ledgerid"
            Dim acCommand As SqlCommand = New SqlCommand(sql, acConnection)
            acCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            acCommand.Parameters.AddWithValue("@year", CurAcYear)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Reader As SqlDataReader = acCommand.ExecuteReader

            If Reader.HasRows = True Then
                ComboBoxEdit5.Properties.Items.Clear()
                ComboBoxEdit6.Properties.Items.Clear()
                While Reader.Read()
                    ComboBoxEdit5.Properties.Items.Add(New LedList(Reader.Item("ledgername"), Reader.Item("ledgerid")))
                End While
            End If
            acConnection.Close()

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' With no ledger text there is nothing to filter by. The ledger id comes from SelLedID as it
    ''' stands, because this handler does not read it from ComboBoxEdit5. With no ORDER BY, the
    ''' server decides the order of the numbers.
    ''' </summary>
    Private Sub ComboBoxEdit6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.Click

        If ComboBoxEdit5.Text = "" Then Exit Sub

        Try
            Dim sql As String
            Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
            acConnection.Open()
            sql = "SELECT entryrefno FROM transdata WHERE vouchername=@vouchername and ledgerid=@ledgerid and vouchertype='Sales' and year=@year and compid=@compid group by entryrefno"
            Dim acCommand As SqlCommand = New SqlCommand(sql, acConnection)
            acCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            acCommand.Parameters.AddWithValue("@ledgerid", SelLedID)
            acCommand.Parameters.AddWithValue("@year", CurAcYear)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Reader As SqlDataReader = acCommand.ExecuteReader

            If Reader.HasRows = True Then
                ComboBoxEdit6.Properties.Items.Clear()
                While Reader.Read()
                    ComboBoxEdit6.Properties.Items.Add(Reader.Item("entryrefno"))
                End While
            End If
            acConnection.Close()

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub


    ''' <summary>
    ''' Loads the entry picked in ComboBoxEdit6. Val reads leading digits, so "12a" queries entry
    ''' 12, and text with no leading digits queries 0.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged

        Try
            ' Each entry line takes two grid rows, so rowin grows by 2 per line.
            Dim rowin As Integer = 0
            ' Assigning Nothing to a Decimal gives 0, so the first balance row shows 0 if no
            ' balance pair comes back.
            Dim CurAm As Decimal = Nothing
            Dim curDrCr As String = ""


            Dim sql As String
            Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
            acConnection.Open()

            sql = "SELECT * FROM transdata WHERE vouchername=@vouchername and entryrefno=@entryrefno and vouchertype='Sales' and year=@year and compid=@compid order by slno"
            Dim acCommand As SqlCommand = New SqlCommand(sql, acConnection)
            acCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
            acCommand.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit6.Text))
            acCommand.Parameters.AddWithValue("@year", CurAcYear)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Reader As SqlDataReader = acCommand.ExecuteReader

            If Reader.HasRows = True Then
                DataGridView1.Rows.Clear()

                While Reader.Read()
                    ' The header controls are rewritten for every row, so the date and DirectEntry
                    ' shown come from the last row read in slno order.
                    Label3.Text = Reader.Item("entryrefno")
                    DateEdit1.DateTime = Format(Reader.Item("date"), CSDateFormat)
                    DirectEntry = Reader.Item("entrydirectly")
                    ComboBoxEdit7.Text = Reader.Item("vouchername")
                    ' DataLoad stays True while rows are written. It is reset to False after the
                    ' loop or in the Catch.
                    DataLoad = True

                    With DataGridView1
                        .Rows.Add()

                        'SET DRTo OR CrBy from Database 
                        If Trim(Reader.Item("DrCr")) = "Dr" Or Trim(Reader.Item("DrCr")) = "To" Then
                            DrTo = Reader.Item("DrCr")
                        ElseIf Trim(Reader.Item("DrCr")) = "Cr" Or Trim(Reader.Item("DrCr")) = "By" Then
                            CrBy = Reader.Item("DrCr")
                        End If
                        .Item("DrCrcol", rowin).Value = Reader.Item("DrCr")
                        .Item("detailscol", rowin).Value = Reader.Item("ledgername")
                        .Item("taxtypecol", rowin).Value = Reader.Item("taxtype")
                        .Item("taxpercol", rowin).Value = Reader.Item("taxper")

                        ' Only one amount cell is filled, with debit taking priority. A row with
                        ' debit 1500 and credit 0 shows Format(1500, CSGenDecNos) under debit. If
                        ' both are 0, neither cell is set.
                        If Reader.Item("debit") > 0 Then
                            .Item("debitcol", rowin).Value = Format(Reader.Item("debit"), CSGenDecNos)
                        ElseIf Reader.Item("credit") > 0 Then
                            .Item("creditcol", rowin).Value = Format(Reader.Item("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", rowin).Value = Reader.Item("ledgerid")

                        TextEdit4.Text = Reader.Item("narration")
                        TextEdit14.Text = Reader.Item("refno")

                        ' Rows with a tax type set SalesTax and pass their transid and entryrefno
                        ' to GetSTExciseDetails.
                        If Reader.Item("taxtype") <> "" Then
                            SalesTax = Reader.Item("taxtype")
                            GetSTExciseDetails(Reader.Item("transid"), Reader.Item("entryrefno"))
                        End If

                        ' The second grid row of each line holds the ledger's current balance, not
                        ' a posting.
                        rowin = rowin + 1
                        .Rows.Add()

                        ' ShowBalOnEntryDate picks the date the balance is taken at: the entry's
                        ' own date, or CSToDate.
                        If ShowBalOnEntryDate = True Then
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(Reader.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            ' The loop keeps the last pair in the dictionary. If the dictionary is
                            ' empty, CurAm and CurDrCr keep the previous line's values.
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurAm = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        Else
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(Reader.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurAm = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        End If

                        ' The balance appears as text in detailscol, in DarkMagenta. Its number
                        ' and side are also kept separately in curamt and curDrCr.
                        .Item("detailscol", rowin).Value = "Cur Bal : " & Format(CurAm, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", rowin).Value = Format(CurAm, CSGenDecNos)
                        .Item("curDrCr", rowin).Value = CurDrCr
                        .Item("detailscol", rowin).Style.ForeColor = Color.DarkMagenta

                        rowin = rowin + 1

                    End With
                End While
                DataLoad = False

            Else
                ' When nothing matches, the grid and header are left as they were, and the number
                ' box is cleared for another try.
                MessageBox.Show("Sales Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit6.Text = ""
                ComboBoxEdit6.Focus()
                Exit Sub
            End If
            DateEdit1.Focus()
            acCommand = Nothing
            acConnection.Close()
            acConnection.Dispose()
            Reader.Close()
            GroupControl1.Visible = True

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            ' A failure shows the error text and then the not-found message, and DataLoad is reset
            ' so it does not stay True.
            MessageBox.Show("Sales Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DataLoad = False
        End Try

    End Sub

    ''' <summary>
    ''' Only text that holds a whole number loads an entry.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit4.Text, SelRefno) Then ExDataLoad(SelRefno, ComboBoxEdit7.Text)
    End Sub

    ''' <summary>
    ''' This load matches the ComboBoxEdit6 one, but takes the entry number and voucher name as
    ''' arguments. It also sets modkey, clears the grid selection and picks focus differently.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer, ByVal VName As String)

        Try
            ' Each entry line takes two grid rows, so rowin grows by 2 per line.
            Dim rowin As Integer = 0
            Dim CurAm As Decimal = Nothing
            Dim curDrCr As String = ""


            Dim sql As String
            Dim Myconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim acConnection As SqlConnection = New SqlConnection(Myconnection)
            acConnection.Open()

            sql = "SELECT * FROM transdata WHERE vouchername=@vouchername and entryrefno=@entryrefno and vouchertype='Sales' and year=@year and compid=@compid order by slno"
            Dim acCommand As SqlCommand = New SqlCommand(sql, acConnection)
            acCommand.Parameters.AddWithValue("@vouchername", VName)
            acCommand.Parameters.AddWithValue("@entryrefno", ExEntryRefno)
            acCommand.Parameters.AddWithValue("@year", CurAcYear)
            acCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim Reader As SqlDataReader = acCommand.ExecuteReader

            If Reader.HasRows = True Then
                DataGridView1.Rows.Clear()

                While Reader.Read()
                    Label3.Text = Reader.Item("entryrefno")
                    DateEdit1.DateTime = Format(Reader.Item("date"), CSDateFormat)
                    DirectEntry = Reader.Item("entrydirectly")
                    ComboBoxEdit7.Text = Reader.Item("vouchername")
                    DataLoad = True
                    ' modkey is set True for each loaded row and is not reset anywhere in this
                    ' method.
                    modkey = True

                    With DataGridView1
                        .Rows.Add()

                        'SET DRTo OR CrBy from Database 
                        If Trim(Reader.Item("DrCr")) = "Dr" Or Trim(Reader.Item("DrCr")) = "To" Then
                            DrTo = Reader.Item("DrCr")
                        ElseIf Trim(Reader.Item("DrCr")) = "Cr" Or Trim(Reader.Item("DrCr")) = "By" Then
                            CrBy = Reader.Item("DrCr")
                        End If
                        .Item("DrCrcol", rowin).Value = Reader.Item("DrCr")
                        .Item("detailscol", rowin).Value = Reader.Item("ledgername")
                        .Item("taxtypecol", rowin).Value = Reader.Item("taxtype")
                        .Item("taxpercol", rowin).Value = Reader.Item("taxper")

                        If Reader.Item("debit") > 0 Then
                            .Item("debitcol", rowin).Value = Format(Reader.Item("debit"), CSGenDecNos)
                        ElseIf Reader.Item("credit") > 0 Then
                            .Item("creditcol", rowin).Value = Format(Reader.Item("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", rowin).Value = Reader.Item("ledgerid")

                        TextEdit4.Text = Reader.Item("narration")
                        TextEdit14.Text = Reader.Item("refno")

                        If Reader.Item("taxtype") <> "" Then
                            SalesTax = Reader.Item("taxtype")
                            GetSTExciseDetails(Reader.Item("transid"), Reader.Item("entryrefno"))
                        End If

                        rowin = rowin + 1
                        .Rows.Add()

                        If ShowBalOnEntryDate = True Then
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(Reader.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurAm = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        Else
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(Reader.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurAm = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        End If

                        .Item("detailscol", rowin).Value = "Cur Bal : " & Format(CurAm, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", rowin).Value = Format(CurAm, CSGenDecNos)
                        .Item("curDrCr", rowin).Value = CurDrCr
                        .Item("detailscol", rowin).Style.ForeColor = Color.DarkMagenta

                        rowin = rowin + 1

                    End With
                End While
                DataLoad = False
                ' Clearing CurrentCell leaves no grid cell selected after the load.
                DataGridView1.CurrentCell = Nothing

            Else
                MessageBox.Show("Sales Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Only ComboBoxEdit4 is cleared here, because it supplied the number for this
                ' path.
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If

            ' Focus goes to the voucher-name box when it offers more than one item, so that choice
            ' can be reviewed. Otherwise it goes straight to TextEdit14.
            If ComboBoxEdit7.Properties.Items.Count > 1 Then
                ComboBoxEdit7.Focus()
            Else
                TextEdit14.Focus()
            End If
            acCommand = Nothing
            acConnection.Close()
            acConnection.Dispose()
            Reader.Close()
            GroupControl1.Visible = True

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Sales Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DataLoad = False
        End Try

    End Sub

End Class
