' Loads a saved journal voucher from the transdata table into DataGridView1 and keeps the Dr/Cr
' side controls in step while the user edits it. An entry number picked in ComboBoxEdit4, or in
' ComboBoxEdit2 through ExDataLoad, is queried for the current company and year. Each saved line
' becomes a grid row followed by a magenta balance row. The last side labels read are kept in DrTo
' and CrBy, and the ComboBoxEdit1 handlers use them to offer a side and to move an amount between
' grid columns 2 and 3. DataLoad is raised while rows are added and cleared afterwards; TextEdit1
' fills the ledger lookup grid.
Imports System.Configuration

Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalls the journal whose number is typed or picked in ComboBoxEdit4, then focuses the date
    ''' and shows GroupControl1.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Dim Sqlcon As SqlClient.SqlConnection = Nothing
        Try
            Dim j As Integer = 0
            Dim XAmt As Decimal = 0
            Dim CurDrCr As String = ""
            ' A fresh connection is opened from the app setting; the Finally block disposes it on
            ' every exit, including the Exit Sub on a missing entry.
            Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Sqlcon = New SqlClient.SqlConnection(ConstrString)
            Sqlcon.Open()
            Dim SqlRd As SqlClient.SqlDataReader
            Dim sqlcom As SqlClient.SqlCommand
            sqlcom = New SqlClient.SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Journal' and year=@year and compid=@compid order by slno", Sqlcon)
            ' Val reads only the leading number of the combo text, so "12 Jan" looks up entry 12.
            sqlcom.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            ' Falls back to an empty string when CurAcYear is Nothing, because AddWithValue with a
            ' null value would leave @year unsupplied.
            sqlcom.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            sqlcom.Parameters.AddWithValue("@compid", MyCompanyID)
            SqlRd = sqlcom.ExecuteReader()
            ' The grid is cleared only when the entry exists, so an unknown number keeps whatever
            ' voucher is already shown.
            If SqlRd.HasRows Then
                DataGridView1.Rows.Clear()
                While SqlRd.Read
                    ' Header values are rewritten for every row read, so the last row supplies
                    ' them; all rows share one entryrefno anyway.
                    Label3.Text = SqlRd("entryrefno")
                    DateEdit1.DateTime = Format(SqlRd("date"), CSDateFormat)
                    DirectEntry = SqlRd("entrydirectly")
                    DataLoad = True

                    With DataGridView1
                        .Rows.Add()
                        ' The side label is compared trimmed but stored untrimmed. DrTo keeps the
                        ' last "Dr"/"To" label seen and CrBy the last "Cr"/"By" label, for the
                        ' ComboBoxEdit1 handlers below.
                        If Trim(SqlRd("DrCr")) = "Dr" Or Trim(SqlRd("DrCr")) = "To" Then
                            DrTo = SqlRd("DrCr")
                        ElseIf Trim(SqlRd("DrCr")) = "Cr" Or Trim(SqlRd("DrCr")) = "By" Then
                            CrBy = SqlRd("DrCr")
                        End If

                        .Item("DrCrcol", j).Value = SqlRd("DrCr")
                        .Item("detailscol", j).Value = SqlRd("ledgername")
                        .Item("taxtypecol", j).Value = SqlRd("taxtype")
                        .Item("taxpercol", j).Value = SqlRd("taxper")
                        ' Only one amount column is filled: debit if positive, otherwise credit if
                        ' positive. A line with both zero leaves both cells blank.
                        If SqlRd("debit") > 0 Then
                            .Item("debitcol", j).Value = Format(SqlRd("debit"), CSGenDecNos)
                        ElseIf SqlRd("credit") > 0 Then
                            .Item("creditcol", j).Value = Format(SqlRd("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", j).Value = SqlRd("ledgerid")

                        ' Narration and reference are overwritten by each line, so the last line's
                        ' text is what stays in the boxes.
                        TextEdit4.Text = SqlRd("narration")
                        TextEdit5.Text = SqlRd("refno")

                        ' Each saved line takes two grid rows, the entry at j and its balance at j
                        ' + 1; three lines give entries at rows 0, 2 and 4 and balances at 1, 3
                        ' and 5.
                        j += 1
                        .Rows.Add()


                        ' ShowBalOnEntryDate picks the balance date: the voucher's own date, or
                        ' CSToDate otherwise.
                        If ShowBalOnEntryDate Then
                            Dim locDictionary As System.Collections.Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(SqlRd("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            Dim LocDicItem As System.Collections.Generic.KeyValuePair(Of Decimal, String)
                            ' The loop keeps the last pair in the dictionary, so a result of {1500
                            ' : "Dr"} makes the row read "Cur Bal : 1500 Dr", with the amount
                            ' formatted by CSGenDecNos. An empty result carries over the previous
                            ' line's amount and side.
                            For Each LocDicItem In locDictionary
                                XAmt = Format(LocDicItem.Key, CSGenDecNos)
                                CurDrCr = LocDicItem.Value
                            Next
                        Else
                            Dim locDictionary As System.Collections.Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(SqlRd("ledgerid"), CSToDate, CurAcYear)
                            Dim LocDicItem As System.Collections.Generic.KeyValuePair(Of Decimal, String)
                            For Each LocDicItem In locDictionary
                                XAmt = Format(LocDicItem.Key, CSGenDecNos)
                                CurDrCr = LocDicItem.Value
                            Next
                        End If

                        .Item("detailscol", j).Value = "Cur Bal : " & Format(XAmt, CSGenDecNos) & " " & CurDrCr
                        ' The raw balance and its side are also stored in curamt and curDrCr,
                        ' apart from the display text.
                        .Item("curamt", j).Value = Format(XAmt, CSGenDecNos)
                        .Item("curDrCr", j).Value = CurDrCr
                        .Item("detailscol", j).Style.ForeColor = Color.DarkMagenta
                        j += 1
                    End With


                End While
                ' DataLoad is cleared only after every row is in, so anything that checks it sees
                ' True for the whole fill.
                DataLoad = False
            Else
                ' A number with no matching rows shows the message, clears the combo text and
                ' returns focus to it for another try.
                MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If
            DateEdit1.Focus()
            sqlcom = Nothing
            Sqlcon.Close()
            Sqlcon.Dispose()
            SqlRd.Close()

            GroupControl1.Visible = True
        Catch ex As Exception
            ' Any exception, such as a failed connection or a bad cast, shows its description and
            ' number, then the not-found message as well.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Sqlcon IsNot Nothing Then Sqlcon.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Hands the number to ExDataLoad, which loads the voucher the same way as ComboBoxEdit4.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' The text goes through Val when passed, so text with no leading number looks up entry 0.
        ExDataLoad(Val(ComboBoxEdit2.Text))
    End Sub

    ''' <summary>
    ''' Same load as the ComboBoxEdit4 handler, but it also sets modkey, clears the grid's current
    ''' cell and focuses TextEdit5 rather than the date.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        Dim Sqlcon As SqlClient.SqlConnection = Nothing
        Try
            Dim j As Integer = 0
            Dim XAmt As Decimal = 0
            Dim CurDrCr As String = ""
            Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Sqlcon = New SqlClient.SqlConnection(ConstrString)
            Sqlcon.Open()
            Dim SqlRd As SqlClient.SqlDataReader
            Dim sqlcom As SqlClient.SqlCommand
            sqlcom = New SqlClient.SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Journal' and year=@year and compid=@compid order by slno", Sqlcon)
            sqlcom.Parameters.AddWithValue("@entryrefno", ExEntryRefno)
            sqlcom.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            sqlcom.Parameters.AddWithValue("@compid", MyCompanyID)
            SqlRd = sqlcom.ExecuteReader()
            If SqlRd.HasRows Then
                DataGridView1.Rows.Clear()
                While SqlRd.Read
                    Label3.Text = SqlRd("entryrefno")
                    DateEdit1.DateTime = Format(SqlRd("date"), CSDateFormat)

                    DirectEntry = SqlRd("entrydirectly")
                    DataLoad = True
                    ' modkey is set here and never reset in this method, so it stays True after
                    ' any voucher loaded this way.
                    modkey = True
                    With DataGridView1
                        .Rows.Add()
                        If Trim(SqlRd("DrCr")) = "Dr" Or Trim(SqlRd("DrCr")) = "To" Then
                            DrTo = SqlRd("DrCr")
                        ElseIf Trim(SqlRd("DrCr")) = "Cr" Or Trim(SqlRd("DrCr")) = "By" Then
                            CrBy = SqlRd("DrCr")
                        End If

                        .Item("DrCrcol", j).Value = SqlRd("DrCr")
                        .Item("detailscol", j).Value = SqlRd("ledgername")
                        .Item("taxtypecol", j).Value = SqlRd("taxtype")
                        .Item("taxpercol", j).Value = SqlRd("taxper")
                        If SqlRd("debit") > 0 Then
                            .Item("debitcol", j).Value = Format(SqlRd("debit"), CSGenDecNos)
                        ElseIf SqlRd("credit") > 0 Then
                            .Item("creditcol", j).Value = Format(SqlRd("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", j).Value = SqlRd("ledgerid")

                        TextEdit4.Text = SqlRd("narration")
                        TextEdit5.Text = SqlRd("refno")
                        j += 1
                        .Rows.Add()

                        If ShowBalOnEntryDate Then
                            Dim locDictionary As System.Collections.Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(SqlRd("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            Dim LocDicItem As System.Collections.Generic.KeyValuePair(Of Decimal, String)
                            For Each LocDicItem In locDictionary
                                XAmt = Format(LocDicItem.Key, CSGenDecNos)
                                CurDrCr = LocDicItem.Value
                            Next
                        Else
                            Dim locDictionary As System.Collections.Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(SqlRd("ledgerid"), CSToDate, CurAcYear)
                            Dim LocDicItem As System.Collections.Generic.KeyValuePair(Of Decimal, String)
                            For Each LocDicItem In locDictionary
                                XAmt = Format(LocDicItem.Key, CSGenDecNos)
                                CurDrCr = LocDicItem.Value
                            Next
                        End If


                        .Item("detailscol", j).Value = "Cur Bal : " & Format(XAmt, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", j).Value = Format(XAmt, CSGenDecNos)
                        .Item("curDrCr", j).Value = CurDrCr
                        .Item("detailscol", j).Style.ForeColor = Color.DarkMagenta
                        j += 1
                    End With
                End While
                DataLoad = False
                ' Leaving no current cell after the fill keeps the last balance row from being
                ' selected.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Clears ComboBoxEdit2 rather than ComboBoxEdit4, because this path is reached
                ' from ComboBoxEdit2.
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                Exit Sub
            End If
            TextEdit5.Focus()
            sqlcom = Nothing
            Sqlcon.Close()
            Sqlcon.Dispose()
            SqlRd.Close()

            Me.GroupControl1.Visible = True
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Sqlcon IsNot Nothing Then Sqlcon.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Disposing the form closes it; the Exit menu item does the same.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' Deleting from the menu reuses ToolStripButton1's click handler rather than its own
        ' logic.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Offers the side opposite the larger total. With credits of 500 and debits of 300, DrTo
    ''' becomes the default; with equal totals the combo is hidden and focus moves to the narration
    ''' box.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus


        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                ' Both labels are listed each time, in DrTo then CrBy order, so the combo always
                ' offers the two sides of the voucher as loaded.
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
            GroupControl1.Visible = True
            TextEdit4.Focus()
            ComboBoxEdit1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Enter or Tab confirms the side. Focus moves to column 1 and the amount is placed in column 2
    ''' for DrTo or column 3 for CrBy.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .CurrentCell = .Item(1, .CurrentRow.Index)
                If ComboBoxEdit1.Text = DrTo Then
                    ' Choosing DrTo with 250 in column 3 moves 250 to column 2 and blanks column
                    ' 3. A cell that is already blank or zero is left alone.
                    If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = ""
                    End If
                ElseIf ComboBoxEdit1.Text = CrBy Then
                    If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = ""
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Applies the same column move as the key handler whenever the selection changes, so picking
    ''' with the mouse also moves the amount.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DataGridView1
            If ComboBoxEdit1.Text = DrTo Then
                ' As in the key handler, only a positive amount is moved, so a blank cell (Val
                ' gives 0) never blanks the amount in the other column.
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the ledger lookup grid and fills it with every ledger when TextEdit1 is blank, or with
    ''' those matching its text otherwise.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        Me.LedMastQueryDataGridView.Visible = True
        ' Column 0 holds the side label. Both sides load the same list, and a row with none of the
        ' four labels, such as a balance row, shows the grid without refilling it.
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TALedMastQuery.FillByAllLedger(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
                Catch ex As System.Exception
                    ' A failed fill only reports its message, and the lookup grid stays visible
                    ' with its previous contents.
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TALedMastQuery.FillByAllLedgerLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TALedMastQuery.FillByAllLedger(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TALedMastQuery.FillByAllLedgerLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub


End Class
