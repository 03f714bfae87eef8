' Lets the user find an existing Cash Payment voucher and load it into DataGridView1. Clicking a
' combo fills its list from transdata for the current year and company. ComboBoxEdit2 lists entry
' numbers, ComboBoxEdit3 lists ledgers, and ComboBoxEdit4 lists the entry numbers for the ledger
' held in SelLedID. Choosing a number in ComboBoxEdit2 or ComboBoxEdit4 reads that voucher's Dr/To
' rows in slno order. Each row is written as a ledger line followed by a balance line taken from
' CurLedBalance, and the load sets shared form state such as DataLoad, DrTo, CrBy and DirectEntry.
' The SqlClient handlers open their own connection from the MyConnectionString app setting and
' close it in Finally.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The list is rebuilt on every click. A voucher spans several transdata rows, so GROUP BY
    ''' makes each entry number appear once, and DESC puts the highest number first. Clear runs only
    ''' when rows come back, so an empty result leaves the old items in place.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim connstr As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim dr As SqlDataReader
        Try
            connstr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(connstr)
            conn.Open()
            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Cash Payment' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", conn)
            ' When CurAcYear is Nothing, the If operator sends an empty string instead, so the
            ' parameter always carries a value; SqlClient rejects a parameter whose value is
            ' Nothing as not supplied.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                Do While dr.Read = True
                    ComboBoxEdit2.Properties.Items.Add(dr("entryrefno"))
                Loop
            End If
        Catch ex As Exception
            ' Err still holds the caught exception here, so its description and number are what
            ' get shown.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' Both variables are still Nothing if the connection or command failed, and these
            ' checks keep Finally from throwing in that case.
            If dr IsNot Nothing Then dr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Although named Button1_Click, this handles SimpleButton2: it hides GroupControl5 and puts
    ''' focus back on the date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.DateEdit1.Focus()
        Me.GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Each item is a LedList built from a distinct name and id pair. ComboBoxEdit4 is cleared with
    ''' it because its entry numbers depend on the chosen ledger.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Dim connstr As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim dr As SqlDataReader
        Try
            connstr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(connstr)
            conn.Open()
            cmd = New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Cash Payment' and year=@year and compid=@compid group by ledgername, ledgerid", conn)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                ComboBoxEdit4.Properties.Items.Clear()
                Do While dr.Read = True
                    ComboBoxEdit3.Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is queried until a ledger has been picked. The filter uses SelLedID rather than the
    ''' combo text. With no ORDER BY, the numbers come back in whatever order the server returns
    ''' them.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If Me.ComboBoxEdit3.Text = "" Then Exit Sub
        Dim connstr As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim dr As SqlDataReader
        Try
            connstr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(connstr)
            conn.Open()
            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Cash Payment' and year=@year and compid=@compid group by entryrefno", conn)
            cmd.Parameters.AddWithValue("@ledgerid", SelLedID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit4.Properties.Items.Clear()
                Do While dr.Read = True
                    ComboBoxEdit4.Properties.Items.Add(dr("entryrefno"))
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the voucher chosen from the ledger-filtered list: only its Dr/To rows, each as a
    ''' ledger line plus a balance line. Unlike ExDataLoad, this path leaves ComboBoxEdit5,
    ''' IsFromBulkEntry, modkey and the total label untouched.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Dim connstr As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim dr As SqlDataReader
        Try
            Dim k As Integer = 0
            Dim CurLedamt As Decimal = 0
            Dim CurLedPfix As String = ""
            connstr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(connstr)
            conn.Open()
            cmd = New SqlCommand("SELECT * FROM transdata WHERE (drcr='Dr' Or drcr='To') and entryrefno=@entryrefno and vouchertype='Cash Payment' and year=@year and compid=@compid order by slno", conn)
            ' Val reads the leading digits of the text, so "12x" searches for 12 and empty text
            ' searches for 0.
            cmd.Parameters.AddWithValue("@entryrefno", Val(Me.ComboBoxEdit4.Text))
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                ' The grid is cleared only once rows are found, so a failed lookup leaves the
                ' previous voucher on screen.
                DataGridView1.Rows.Clear()
                Do While dr.Read = True
                    Me.Label3.Text = dr("entryrefno")
                    Me.DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                    DirectEntry = dr("entrydirectly")
                    DataLoad = True
                    With DataGridView1
                        .Rows.Add()
                        ' SQL Server ignores trailing spaces in equality, so padded values such as
                        ' 'Dr ' pass the query filter; Trim makes them match here too.
                        If Trim(dr("DrCr")) = "Dr" Or Trim(dr("DrCr")) = "To" Then
                            DrTo = dr("DrCr")
                        ElseIf Trim(dr("DrCr")) = "Cr" Or Trim(dr("DrCr")) = "By" Then
                            CrBy = dr("DrCr")
                        End If
                        .Item("DrCrcol", k).Value = dr("DrCr")
                        .Item("detailscol", k).Value = dr("ledgername")
                        .Item("taxtypecol", k).Value = dr("taxtype")
                        .Item("taxpercol", k).Value = dr("taxper")
                        Me.TextEdit3.Text = dr("refno")
                        ' A row with a zero debit and a zero credit leaves both amount cells
                        ' empty.
                        If dr("debit") > 0 Then
                            .Item("debitcol", k).Value = Format(dr("debit"), CSGenDecNos)
                        ElseIf dr("credit") > 0 Then
                            .Item("creditcol", k).Value = Format(dr("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", k).Value = dr("ledgerid")
                        Me.TextEdit4.Text = dr("narration")
                        k = k + 1
                        ' The second row holds this ledger's balance line, and k now points at it.
                        .Rows.Add()

                        'calculation of closing balance
                        Dim CurBal As New Dictionary(Of Decimal, String)
                        ' ShowBalOnEntryDate picks the as-of date: the voucher date or CSToDate.
                        ' The loop keeps the last pair returned. An empty result keeps the
                        ' previous row's amount and suffix, because CurLedamt and CurLedPfix are
                        ' declared outside the row loop.
                        If ShowBalOnEntryDate = True Then
                            CurBal = CurLedBalance(dr("ledgerid"), Me.DateEdit1.DateTime, CurAcYear)
                            For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                ' The key is rounded through the CSGenDecNos display format, and
                                ' the formatted string is converted back to Decimal.
                                CurLedamt = Format(item.Key, CSGenDecNos)
                                CurLedPfix = item.Value
                            Next
                        Else
                            CurBal = CurLedBalance(dr("ledgerid"), CSToDate, CurAcYear)
                            For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                CurLedamt = Format(item.Key, CSGenDecNos)
                                CurLedPfix = item.Value
                            Next
                        End If

                        .Item("detailscol", k).Value = "Cur Bal : " & Format(CurLedamt, CSGenDecNos) & " " & CurLedPfix
                        .Item("curamt", k).Value = Format(CurLedamt, CSGenDecNos)
                        .Item("curDrCr", k).Value = CurLedPfix
                        .Item("detailscol", k).Style.ForeColor = Color.DarkMagenta

                        k = k + 1
                    End With
                Loop
                ' DataLoad goes back to False only after every row is written; an exception
                ' part-way through leaves it True.
                DataLoad = False
            Else
                ' Exit Sub still runs Finally, so the reader and connection are closed on this
                ' path too.
                MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.ComboBoxEdit4.Text = ""
                Me.ComboBoxEdit4.Focus()
                Exit Sub
            End If
            Me.DateEdit1.Focus()

            ' Finally closes these again, and calling Close a second time on a SqlConnection or
            ' SqlDataReader is allowed.
            cmd = Nothing
            conn.Close()
            conn.Dispose()
            dr.Close()

            Me.GroupControl1.Visible = True
        Catch ex As Exception
            ' Any exception, including ones not related to the lookup, shows the error text and
            ' then the not-found warning.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub


    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' The voucher is loaded only when the text holds a whole number.
        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit2.Text, SelRefno) Then ExDataLoad(SelRefno)
    End Sub

    ''' <summary>
    ''' Shared loader for ComboBoxEdit2. It does the same row and balance work as
    ''' ComboBoxEdit4_SelectedIndexChanged, and also sets the voucher name, IsFromBulkEntry and
    ''' modkey. It totals the debits into Label9 and PreCashTotal and chooses where focus goes.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        Dim connstr As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim dr As SqlDataReader
        Try
            Dim k As Integer = 0
            Dim CurLedamt As Decimal = 0
            Dim CurLedPfix As String = ""
            connstr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(connstr)
            conn.Open()
            cmd = New SqlCommand("SELECT * FROM transdata WHERE (drcr='Dr' Or drcr='To') and entryrefno=@entryrefno and vouchertype='Cash Payment' and year=@year and compid=@compid order by slno", conn)
            cmd.Parameters.AddWithValue("@entryrefno", ExEntryRefno)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                DataGridView1.Rows.Clear()
                Do While dr.Read = True
                    Me.Label3.Text = dr("entryrefno")
                    Me.DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                    DirectEntry = dr("entrydirectly")
                    Me.ComboBoxEdit5.Text = dr("vouchername")

                    ' A null tallyguid sets IsFromBulkEntry to True, and any non-null value sets
                    ' it to False. Only the last row read decides the final value.
                    If IsDBNull(dr("tallyguid")) = False Then
                        IsFromBulkEntry = False
                    ElseIf IsDate(dr("tallyguid")) = False Then
                        IsFromBulkEntry = True
                    Else
                        IsFromBulkEntry = False
                    End If
                    DataLoad = True
                    ' modkey is set for every loaded row and is never reset in this method.
                    modkey = True

                    ' Each entry takes two grid rows: the ledger line at k and its balance line at
                    ' k+1.
                    With DataGridView1
                        .Rows.Add()
                        If Trim(dr("DrCr")) = "Dr" Or Trim(dr("DrCr")) = "To" Then
                            DrTo = dr("DrCr")
                        ElseIf Trim(dr("DrCr")) = "Cr" Or Trim(dr("DrCr")) = "By" Then
                            CrBy = dr("DrCr")
                        End If
                        .Item("DrCrcol", k).Value = dr("DrCr")
                        .Item("detailscol", k).Value = dr("ledgername")
                        .Item("taxtypecol", k).Value = dr("taxtype")
                        .Item("taxpercol", k).Value = dr("taxper")
                        If dr("debit") > 0 Then
                            .Item("debitcol", k).Value = Format(dr("debit"), CSGenDecNos)
                        ElseIf dr("credit") > 0 Then
                            .Item("creditcol", k).Value = Format(dr("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", k).Value = dr("ledgerid")
                        Me.TextEdit3.Text = dr("refno")
                        Me.TextEdit4.Text = dr("narration")
                        k = k + 1
                        .Rows.Add()

                        'calculation of closing balance
                        Dim CurBal As New Dictionary(Of Decimal, String)
                        If ShowBalOnEntryDate = True Then
                            CurBal = CurLedBalance(dr("ledgerid"), Me.DateEdit1.DateTime, CurAcYear)
                            For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                CurLedamt = Format(item.Key, CSGenDecNos)
                                CurLedPfix = item.Value
                            Next
                        Else
                            CurBal = CurLedBalance(dr("ledgerid"), CSToDate, CurAcYear)
                            For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                CurLedamt = Format(item.Key, CSGenDecNos)
                                CurLedPfix = item.Value
                            Next
                        End If

                        .Item("detailscol", k).Value = "Cur Bal : " & Format(CurLedamt, CSGenDecNos) & " " & CurLedPfix
                        .Item("curamt", k).Value = Format(CurLedamt, CSGenDecNos)
                        .Item("curDrCr", k).Value = CurLedPfix
                        .Item("detailscol", k).Style.ForeColor = Color.DarkMagenta

                        k = k + 1
                    End With
                Loop
                Dim TotAmt As Decimal = 0
                ' The sum reads debitcol over every grid row. Balance rows and credit rows have no
                ' debit value, and CDec(Nothing) is 0, so only debit amounts count. Two entries of
                ' 1500 and 250 fill four rows and give 1750.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    TotAmt = TotAmt + CDec(DataGridView1.Item("debitcol", i).Value)
                Next
                ' GetLabelAlign gets the label's position, width and the total, and returns the
                ' text for Label9. PreCashTotal keeps this loaded debit total in form state.
                Me.Label9.Text = GetLabelAlign(Label9, Label9.Left, Label9.Width, TotAmt, True)
                PreCashTotal = TotAmt
                ' Clearing CurrentCell leaves no cell active after loading.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.ComboBoxEdit2.Text = ""
                Me.ComboBoxEdit2.Focus()
                Exit Sub
            End If
            ' ComboBoxEdit5 gets focus only when there is more than one voucher name to choose
            ' from. Otherwise focus goes to the reference field.
            If Me.ComboBoxEdit5.Properties.Items.Count > 1 Then
                Me.ComboBoxEdit5.Focus()
            Else
                Me.TextEdit3.Focus()
            End If

            cmd = Nothing
            conn.Close()
            conn.Dispose()
            dr.Close()

            Me.GroupControl1.Visible = True
            ' DataLoad is cleared here, after GroupControl1 is shown. The not-found exit never
            ' sets it, and an exception skips this line and leaves it True.
            DataLoad = False
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Focusing TextEdit1 always shows the ledger grid. Blank or all-space text fills LedMastQuery
    ''' through FillByWOutCash. Any other text is passed untrimmed to FillByWOutCashLike as a
    ''' filter. Both calls also take MyCompanyID, True and CurAcYear.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        Me.LedMastQueryDataGridView.Visible = True
        If Trim(Me.TextEdit1.Text) = "" Then
            Try
                ' A failed fill only shows the exception message, and the grid stays visible with
                ' whatever data it already held.
                Me.TALedMastQuery.FillByWOutCash(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TALedMastQuery.FillByWOutCashLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


End Class
