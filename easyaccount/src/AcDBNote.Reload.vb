' Loads a saved Debit Note voucher from the transdata table into DataGridView1, and lets the user
' move a grid line's amount between the two sides of the entry. A voucher is found by reference
' number for the current year and company. The number is either typed into ComboBoxEdit4 or picked
' from ComboBoxEdit2, whose list is refilled from the database on each click and whose selection
' is passed to ExDataLoad. Each saved line becomes an entry row followed by a balance row taken
' from CurBalance.CurLedBalance. While loading, the code records DrTo and CrBy from the saved
' lines, and the ComboBoxEdit1 handlers later use those two labels to decide which way an amount
' moves.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Configuration

Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Try
            ' Each saved line fills two grid rows, its entry row and a balance row, so after n
            ' lines ct is 2n. An Integer holds this count for as many lines as one voucher
            ' has.
            Dim ct As Integer = Nothing
            ' Declared outside the loop, so if CurLedBalance returns an empty dictionary for a
            ' line, that line's balance row repeats the previous line's amount and side.
            Dim CurBalAmt As Decimal = Nothing
            Dim CurBalDrCr As String = ""
            Dim MyConnection As SqlConnection
            Dim CmdString As String
            Dim MyCommand As SqlCommand
            Dim MyDatareader As SqlDataReader
            Dim Constr As String

            Constr = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnection = New SqlConnection(Constr)
            MyConnection.Open()
            ' Ordering by slno keeps the grid rows in the order the lines were saved, so entry and
            ' balance rows pair up line by line.
            CmdString = "SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Debit Note' and year=@year and compid=@compid order by slno"
            MyCommand = New SqlCommand(CmdString, MyConnection)
            ' Val reads only the leading number, so "12abc" searches for 12 and non-numeric text
            ' searches for 0. A number with no matching rows ends in the not-found branch.
            MyCommand.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            ' If CurAcYear is Nothing, the empty string is sent instead, so the parameter always
            ' has a value.
            MyCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyDatareader = MyCommand.ExecuteReader()

            If MyDatareader.HasRows Then
                ' The grid is cleared only when rows were found, so a failed lookup leaves the
                ' previously shown voucher in place.
                DataGridView1.Rows.Clear()
                Do While MyDatareader.Read
                    Label3.Text = MyDatareader.Item("entryrefno")
                    ' The formatted string is converted back to a DateTime when it is assigned.
                    ' Header fields are rewritten on every row, so the last row read decides what
                    ' they show.
                    DateEdit1.DateTime = Format(MyDatareader.Item("date"), CSDateFormat)
                    DirectEntry = MyDatareader.Item("entrydirectly")
                    ComboBoxEdit5.Text = MyDatareader.Item("vouchername")


                    ' Stays True while rows are added and is reset only after the whole voucher
                    ' has been read.
                    DataLoad = True
                    With DataGridView1
                        .Rows.Add()

                        ' Records which label pair the saved lines use, "Dr"/"Cr" or "To"/"By".
                        ' ComboBoxEdit1 later offers these same labels. The value is stored
                        ' untrimmed, while the comparison trims it.
                        If Trim(MyDatareader.Item("DrCr")) = "Dr" Or Trim(MyDatareader.Item("DrCr")) = "To" Then
                            DrTo = MyDatareader.Item("DrCr")
                        ElseIf Trim(MyDatareader.Item("DrCr")) = "Cr" Or Trim(MyDatareader.Item("DrCr")) = "By" Then
                            CrBy = MyDatareader.Item("DrCr")
                        End If
                        .Item("DrCrcol", ct).Value = MyDatareader.Item("DrCr")
                        .Item("detailscol", ct).Value = MyDatareader.Item("ledgername")
                        .Item("taxtypecol", ct).Value = MyDatareader.Item("taxtype")
                        .Item("taxpercol", ct).Value = MyDatareader.Item("taxper")
                        ' Only one amount column is filled per line: debit wins if positive,
                        ' otherwise credit if positive. A line with both amounts at zero shows
                        ' neither.
                        If MyDatareader.Item("debit") > 0 Then
                            .Item("debitcol", ct).Value = Format(MyDatareader.Item("debit"), CSGenDecNos)
                        ElseIf MyDatareader.Item("credit") > 0 Then
                            .Item("creditcol", ct).Value = Format(MyDatareader.Item("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", ct).Value = MyDatareader.Item("ledgerid")

                        ' Narration and reference number are overwritten by each row, so the last
                        ' line's values remain.
                        TextEdit4.Text = MyDatareader.Item("narration")
                        TextEdit5.Text = MyDatareader.Item("refno")

                        ct = ct + 1

                        ' Second row for the same saved line, filled with that ledger's running
                        ' balance instead of entry data.
                        .Rows.Add()
                        ' Chooses the balance date: the voucher's own date when ShowBalOnEntryDate
                        ' is set, otherwise CSToDate.
                        If ShowBalOnEntryDate Then
                            Dim TempCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(MyDatareader.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            ' The loop keeps only the last pair in the dictionary. For a single
                            ' pair such as 1500 and "Dr", the row reads "Cur Bal : " plus 1500
                            ' formatted with CSGenDecNos, followed by " Dr".
                            For Each kvp As KeyValuePair(Of Decimal, String) In TempCurBal
                                CurBalAmt = Format(kvp.Key, CSGenDecNos)
                                CurBalDrCr = kvp.Value
                            Next
                        Else
                            Dim TempCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(MyDatareader.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In TempCurBal
                                CurBalAmt = Format(kvp.Key, CSGenDecNos)
                                CurBalDrCr = kvp.Value
                            Next
                        End If

                        .Item("detailscol", ct).Value = "Cur Bal : " & Format(CurBalAmt, CSGenDecNos) & " " & CurBalDrCr
                        ' The amount and its side are kept in their own columns, apart from the
                        ' display text in detailscol.
                        .Item("curamt", ct).Value = Format(CurBalAmt, CSGenDecNos)
                        .Item("curDrCr", ct).Value = CurBalDrCr

                        ' The colour sets balance rows apart from entry rows in the details
                        ' column.
                        .Item("detailscol", ct).Style.ForeColor = Color.DarkMagenta

                        ct = ct + 1
                    End With
                Loop

                DataLoad = False
            Else
                ' No rows for this number: warn, blank the box and return focus to it so another
                ' number can be entered.
                MessageBox.Show("DEBIT NOTE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                MyDatareader.Close()
                MyConnection.Close()
                Exit Sub
            End If
            DateEdit1.Focus()
            'Set the command object to nothing.
            MyCommand = Nothing
            MyConnection.Close()
            'dispose the connection object
            MyConnection.Dispose()
            'finally, close the datareader
            MyDatareader.Close()
            GroupControl1.Visible = True
        Catch ex As Exception
            ' Shows the runtime error text and number first, then the same not-found warning used
            ' for an empty result.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("DEBIT NOTE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim MyConnection As SqlConnection
            Dim CmdString As String
            Dim MyCommand As SqlCommand
            Dim MyDatareader As SqlDataReader
            Dim Constr As String

            Constr = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnection = New SqlConnection(Constr)
            MyConnection.Open()
            ' Grouping gives one item per voucher, and descending order puts the highest reference
            ' number first.
            CmdString = "SELECT entryrefno FROM transdata WHERE vouchertype='Debit Note' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC"
            MyCommand = New SqlCommand(CmdString, MyConnection)
            MyCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyDatareader = MyCommand.ExecuteReader()

            ' The list is cleared first, so only numbers for the current year and company remain.
            ComboBoxEdit2.Properties.Items.Clear()
            If MyDatareader.HasRows Then
                Do While MyDatareader.Read
                    ComboBoxEdit2.Properties.Items.Add(MyDatareader.Item("entryrefno"))
                Loop
            End If
            MyDatareader.Close()
            MyConnection.Close()
            MyConnection.Dispose()

            ' Opens the freshly filled list at once, so a single click both refreshes and shows
            ' the numbers.
            ComboBoxEdit2.ShowPopup()

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Text that is not a whole number is ignored without a message, so only a valid reference
        ' number triggers a load.
        If Integer.TryParse(ComboBoxEdit2.Text, SelRefno) Then ExDataLoad(SelRefno)
    End Sub
    ''' <summary>
    ''' Follows the same two-rows-per-line loading as the ComboBoxEdit4 handler. It differs in also
    ''' setting modkey, clearing the current cell and choosing focus by the voucher-name count.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        Try
            Dim ct As Integer = Nothing
            Dim CurBalAmt As Decimal = Nothing
            Dim CurBalDrCr As String = ""
            Dim MyConnection As SqlConnection
            Dim CmdString As String
            Dim MyCommand As SqlCommand
            Dim MyDatareader As SqlDataReader
            Dim Constr As String

            Constr = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnection = New SqlConnection(Constr)
            MyConnection.Open()
            CmdString = "SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Debit Note' and year=@year and compid=@compid order by slno"
            MyCommand = New SqlCommand(CmdString, MyConnection)
            MyCommand.Parameters.AddWithValue("@entryrefno", ExEntryRefno)
            MyCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyDatareader = MyCommand.ExecuteReader()

            If MyDatareader.HasRows Then
                DataGridView1.Rows.Clear()
                Do While MyDatareader.Read
                    Label3.Text = MyDatareader.Item("entryrefno")
                    DateEdit1.DateTime = Format(MyDatareader.Item("date"), CSDateFormat)
                    DirectEntry = MyDatareader.Item("entrydirectly")
                    ComboBoxEdit5.Text = MyDatareader.Item("vouchername")


                    DataLoad = True
                    ' Set only on this path, not when a voucher is loaded through ComboBoxEdit4.
                    modkey = True
                    With DataGridView1
                        .Rows.Add()

                        If Trim(MyDatareader.Item("DrCr")) = "Dr" Or Trim(MyDatareader.Item("DrCr")) = "To" Then
                            DrTo = MyDatareader.Item("DrCr")
                        ElseIf Trim(MyDatareader.Item("DrCr")) = "Cr" Or Trim(MyDatareader.Item("DrCr")) = "By" Then
                            CrBy = MyDatareader.Item("DrCr")
                        End If
                        .Item("DrCrcol", ct).Value = MyDatareader.Item("DrCr")
                        .Item("detailscol", ct).Value = MyDatareader.Item("ledgername")
                        .Item("taxtypecol", ct).Value = MyDatareader.Item("taxtype")
                        .Item("taxpercol", ct).Value = MyDatareader.Item("taxper")
                        If MyDatareader.Item("debit") > 0 Then
                            .Item("debitcol", ct).Value = Format(MyDatareader.Item("debit"), CSGenDecNos)
                        ElseIf MyDatareader.Item("credit") > 0 Then
                            .Item("creditcol", ct).Value = Format(MyDatareader.Item("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", ct).Value = MyDatareader.Item("ledgerid")

                        TextEdit4.Text = MyDatareader.Item("narration")
                        TextEdit5.Text = MyDatareader.Item("refno")

                        ct = ct + 1

                        .Rows.Add()
                        If ShowBalOnEntryDate Then
                            Dim TempCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(MyDatareader.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In TempCurBal
                                CurBalAmt = Format(kvp.Key, CSGenDecNos)
                                CurBalDrCr = kvp.Value
                            Next
                        Else
                            Dim TempCurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(MyDatareader.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In TempCurBal
                                CurBalAmt = Format(kvp.Key, CSGenDecNos)
                                CurBalDrCr = kvp.Value
                            Next
                        End If

                        .Item("detailscol", ct).Value = "Cur Bal : " & Format(CurBalAmt, CSGenDecNos) & " " & CurBalDrCr
                        .Item("curamt", ct).Value = Format(CurBalAmt, CSGenDecNos)
                        .Item("curDrCr", ct).Value = CurBalDrCr

                        .Item("detailscol", ct).Style.ForeColor = Color.DarkMagenta

                        ct = ct + 1
                    End With
                Loop

                DataLoad = False
                ' Leaves no cell selected after loading, so no row starts as the current row.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("DEBIT NOTE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                MyDatareader.Close()
                MyConnection.Close()
                Exit Sub
            End If

            ' When more than one voucher name is available, focus goes to the name box so it can
            ' be changed. Otherwise the name is skipped and focus goes to the reference field.
            If ComboBoxEdit5.Properties.Items.Count > 1 Then
                ComboBoxEdit5.Focus()
            Else
                TextEdit5.Focus()
            End If

            'Set the command object to nothing.
            MyCommand = Nothing
            MyConnection.Close()
            'dispose the connection object
            MyConnection.Dispose()
            'finally, close the datareader
            MyDatareader.Close()
            GroupControl1.Visible = True
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("DEBIT NOTE Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Disposing closes the form, and FlushMemory runs afterwards. ExitToolStripMenuItem
        ' follows the same two steps.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' Reuses ToolStripButton1's click handler, so menu and toolbar deletes follow one code
        ' path.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub


    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Offers both labels and preselects the side that moves the totals toward balance. For
        ' example, credits of 500 against debits of 300 preselect DrTo.
        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            ' With equal totals there is nothing left to balance, so the side box is hidden and
            ' focus moves on to the narration.
            GroupControl1.Visible = True
            TextEdit4.Focus()
            ComboBoxEdit1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab first moves the current cell to column 1 of the same row, then shifts
            ' the amount to match the chosen side.
            DataGridView1.CurrentCell = DataGridView1(1, DataGridView1.CurrentRow.Index)
            If ComboBoxEdit1.Text = DrTo Then
                ' Val of a blank cell is 0, so nothing moves when the opposite column is empty.
                ' With 250 in column 3 and DrTo chosen, 250 moves to column 2 and column 3 is
                ' blanked.
                If Val(DataGridView1(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                    DataGridView1(2, DataGridView1.CurrentRow.Index).Value = DataGridView1(3, DataGridView1.CurrentRow.Index).Value
                    DataGridView1(3, DataGridView1.CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                If Val(DataGridView1(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                    DataGridView1(3, DataGridView1.CurrentRow.Index).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value
                    DataGridView1(2, DataGridView1.CurrentRow.Index).Value = ""
                End If
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Without a current row, such as right after ExDataLoad clears the selection, there is no
        ' line to change, so the handler returns.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Applies the same column shift as the Enter/Tab path, but on selection change, so picking
        ' a label moves the amount at once.
        If ComboBoxEdit1.Text = DrTo Then
            If Val(DataGridView1(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                DataGridView1(2, DataGridView1.CurrentRow.Index).Value = DataGridView1(3, DataGridView1.CurrentRow.Index).Value
                DataGridView1(3, DataGridView1.CurrentRow.Index).Value = ""
            End If
        ElseIf ComboBoxEdit1.Text = CrBy Then
            If Val(DataGridView1(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                DataGridView1(3, DataGridView1.CurrentRow.Index).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value
                DataGridView1(2, DataGridView1.CurrentRow.Index).Value = ""
            End If
        End If
    End Sub

End Class
