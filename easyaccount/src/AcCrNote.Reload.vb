' Reloads a saved credit note from the transdata table into this form, and handles the close,
' delete and Dr/Cr switching actions. Two loaders run the same query: the ComboBoxEdit4 handler,
' and ExDataLoad, which is reached through ComboBoxEdit2. The query selects rows by entry number,
' CurAcYear and MyCompanyID, ordered by slno. For each saved row a loader adds a ledger row to
' DataGridView1, then a balance row filled from CurBalance.CurLedBalance. While filling, both
' loaders set the shared DataLoad flag and record the row's Dr/To or Cr/By word in DrTo and CrBy,
' which ComboBoxEdit1's handlers later use to move an amount between grid columns 2 and 3.
Imports DevExpress.XtraEditors.Controls

Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the credit note numbered by ComboBoxEdit4's text. Val turns text that isn't numeric
    ''' into 0, so such text looks up entry 0 and normally ends in the not-found message.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Try


            ' Declared as clcast and used as Clcast; VB ignores case, so both names are one
            ' variable. It is an Integer, and each saved line takes two grid rows.
            Dim clcast As Integer
            ' These two values carry over between rows, so if CurLedBalance returns an empty
            ' dictionary, the balance row repeats the previous ledger's balance.
            Dim CurbalAmt As Decimal = Nothing
            Dim CurDrCr As String = ""


            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim cmd As SqlCommand
            Dim dr As SqlClient.SqlDataReader

            Dim cn = New SqlConnection(constr)
            cn.Open()

            ' The voucher type is fixed in the SQL, and ordering by slno keeps the grid rows in
            ' their saved line order.
            cmd = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Credit Note' and year=@year and compid=@compid order by slno", cn)
            cmd.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            ' If CurAcYear is Nothing, an empty string is sent in its place, so the parameter
            ' always carries a value.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader

            If dr.HasRows Then
                ' The grid is cleared only once rows are known to exist, so an unknown number
                ' leaves the current entry on screen.
                DataGridView1.Rows.Clear()

                While dr.Read

                    ' Header controls are overwritten on every row, so they end up holding the
                    ' last row's values; narration and refno below behave the same way.
                    Label3.Text = dr.Item("entryrefno")

                    ' Format yields a string, which is converted back to a date on assignment, so
                    ' CSDateFormat must produce text that parses under the current culture.
                    DateEdit1.DateTime = Format(dr.Item("date"), CSDateFormat)

                    DirectEntry = dr.Item("entrydirectly")

                    ComboBoxEdit5.Text = dr.Item("vouchername")

                    ' DataLoad stays True while the grid is being filled and is reset after the
                    ' loop and in the Catch block.
                    DataLoad = True
                    With DataGridView1
                        ' First of the two grid rows for each saved line: the ledger line itself.
                        .Rows.Add()

                        ' The comparison trims the value, but DrTo and CrBy keep the stored value
                        ' untrimmed, so any padding in the column carries into ComboBoxEdit1's
                        ' items.
                        If Trim(dr.Item("DrCr")) = "Dr" Or Trim(dr.Item("DrCr")) = "To" Then
                            DrTo = dr.Item("DrCr")
                        ElseIf Trim(dr.Item("DrCr")) = "Cr" Or Trim(dr.Item("DrCr")) = "By" Then
                            CrBy = dr.Item("DrCr")
                        End If
                        .Item("DrCrcol", Clcast).Value = dr.Item("DrCr")
                        .Item("detailscol", Clcast).Value = dr.Item("ledgername")
                        .Item("taxtypecol", Clcast).Value = dr.Item("taxtype")
                        .Item("taxpercol", Clcast).Value = dr.Item("taxper")

                        ' Only one amount column is filled. A row with debit 0 and credit 250
                        ' fills only creditcol, and a row where both are 0 fills neither.
                        If dr.Item("debit") > 0 Then
                            .Item("debitcol", Clcast).Value = Format(dr.Item("debit"), CSGenDecNos)
                        ElseIf dr.Item("credit") > 0 Then
                            .Item("creditcol", Clcast).Value = Format(dr.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", Clcast).Value = dr.Item("ledgerid")
                        TextEdit4.Text = dr.Item("narration")
                        TextEdit5.Text = dr.Item("refno")
                        Clcast = Clcast + 1

                        ' Second grid row: the balance line for the same ledger, which has no
                        ' amounts of its own.
                        .Rows.Add()

                        ' The balance is taken either as of the entry's date or as of CSToDate,
                        ' depending on the ShowBalOnEntryDate setting.
                        If ShowBalOnEntryDate = True Then
                            Dim CurLedCl As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)

                            ' Only the last pair in the dictionary survives the loop. The
                            ' formatted string is converted back to Decimal, so CurbalAmt holds
                            ' the rounded figure.
                            For Each KVP As KeyValuePair(Of Decimal, String) In CurLedCl
                                CurbalAmt = Format(KVP.Key, CSGenDecNos)
                                CurDrCr = KVP.Value
                            Next
                        Else
                            Dim CurLedCl As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr.Item("ledgerid"), CSToDate, CurAcYear)

                            For Each KVP As KeyValuePair(Of Decimal, String) In CurLedCl
                                CurbalAmt = Format(KVP.Key, CSGenDecNos)
                                CurDrCr = KVP.Value
                            Next

                        End If


                        ' The balance text goes in the details column in a distinct colour, while
                        ' curamt and curDrCr keep the figure and side separately.
                        .Item("detailscol", Clcast).Value = "Cur Bal : " & Format(CurbalAmt, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", Clcast).Value = Format(CurbalAmt, CSGenDecNos)
                        .Item("curDrCr", Clcast).Value = CurDrCr
                        .Item("detailscol", Clcast).Style.ForeColor = Color.DarkMagenta
                        Clcast = Clcast + 1
                    End With

                End While
                DataLoad = False


            Else

                ' The not-found path closes the reader and connection itself before leaving, and
                ' clears the box so another number can be entered.
                MessageBox.Show("CREDIT NOTE Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dr.Close()
                cn.Close()
                cn.Dispose()

                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If

            DateEdit1.Focus()

            cmd = Nothing

            cn.Close()
            cn.Dispose()

            dr.Close()

            ' GroupControl1 is shown only after a successful load.
            GroupControl1.Visible = True

        Catch myerror As Exception
            ' Any failure, including a connection or conversion error, shows the raw error and
            ' then the same not-found message.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Credit Note Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            DataLoad = False
        End Try
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' ComboBoxEdit2.Text is parsed here; text that isn't a whole number loads nothing.
        Dim ExRefNo As Integer
        If Integer.TryParse(ComboBoxEdit2.Text, ExRefNo) Then ExDataLoad(ExRefNo)
    End Sub

    ''' <summary>
    ''' Does the same load as the ComboBoxEdit4 handler for a number already parsed as an Integer.
    ''' It also sets modkey, leaves no grid cell selected and picks where focus goes. The Finally
    ''' block closes the reader and disposes the connection on every exit, including the not-found
    ''' Exit Sub.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        Dim dr As SqlClient.SqlDataReader = Nothing
        Dim cn As SqlConnection = Nothing
        Try
            Dim clcast As Integer
            Dim CurbalAmt As Decimal = Nothing
            Dim CurDrCr As String = ""


            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim cmd As SqlCommand

            cn = New SqlConnection(constr)
            cn.Open()

            cmd = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Credit Note' and year=@year and compid=@compid order by slno", cn)
            cmd.Parameters.AddWithValue("@entryrefno", ExEntryRefno)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader

            If dr.HasRows Then
                DataGridView1.Rows.Clear()

                While dr.Read

                    Label3.Text = dr.Item("entryrefno")

                    DateEdit1.DateTime = Format(dr.Item("date"), CSDateFormat)

                    DirectEntry = dr.Item("entrydirectly")

                    ComboBoxEdit5.Text = dr.Item("vouchername")

                    DataLoad = True
                    ' modkey is set only on this load path, not when loading through
                    ' ComboBoxEdit4.
                    modkey = True
                    With DataGridView1
                        .Rows.Add()

                        If Trim(dr.Item("DrCr")) = "Dr" Or Trim(dr.Item("DrCr")) = "To" Then
                            DrTo = dr.Item("DrCr")
                        ElseIf Trim(dr.Item("DrCr")) = "Cr" Or Trim(dr.Item("DrCr")) = "By" Then
                            CrBy = dr.Item("DrCr")
                        End If
                        .Item("DrCrcol", Clcast).Value = dr.Item("DrCr")
                        .Item("detailscol", Clcast).Value = dr.Item("ledgername")
                        .Item("taxtypecol", Clcast).Value = dr.Item("taxtype")
                        .Item("taxpercol", Clcast).Value = dr.Item("taxper")

                        If dr.Item("debit") > 0 Then
                            .Item("debitcol", Clcast).Value = Format(dr.Item("debit"), CSGenDecNos)
                        ElseIf dr.Item("credit") > 0 Then
                            .Item("creditcol", Clcast).Value = Format(dr.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", Clcast).Value = dr.Item("ledgerid")
                        TextEdit4.Text = dr.Item("narration")
                        TextEdit5.Text = dr.Item("refno")
                        Clcast = Clcast + 1

                        .Rows.Add()

                        If ShowBalOnEntryDate = True Then
                            Dim CurLedCl As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)

                            For Each KVP As KeyValuePair(Of Decimal, String) In CurLedCl
                                CurbalAmt = Format(KVP.Key, CSGenDecNos)
                                CurDrCr = KVP.Value
                            Next
                        Else
                            Dim CurLedCl As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(dr.Item("ledgerid"), CSToDate, CurAcYear)

                            For Each KVP As KeyValuePair(Of Decimal, String) In CurLedCl
                                CurbalAmt = Format(KVP.Key, CSGenDecNos)
                                CurDrCr = KVP.Value
                            Next

                        End If


                        .Item("detailscol", Clcast).Value = "Cur Bal : " & Format(CurbalAmt, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", Clcast).Value = Format(CurbalAmt, CSGenDecNos)
                        .Item("curDrCr", Clcast).Value = CurDrCr
                        .Item("detailscol", Clcast).Style.ForeColor = Color.DarkMagenta
                        Clcast = Clcast + 1
                    End With

                End While
                DataLoad = False
                ' Clearing the current cell keeps a cell selection from being active right after
                ' the load.
                DataGridView1.CurrentCell = Nothing
                ' Focus goes to the voucher name box only when it offers more than one choice;
                ' otherwise it goes straight to the ref no field.
                If ComboBoxEdit5.Properties.Items.Count > 1 Then
                    ComboBoxEdit5.Focus()
                Else
                    TextEdit5.Focus()
                End If


            Else

                MessageBox.Show("Credit Note Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' Clears the entry box so the user can type another number.
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                Exit Sub
            End If

            cmd = Nothing

            cn.Close()
            cn.Dispose()

            dr.Close()

            GroupControl1.Visible = True

        Catch myerror As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("CREDIT NOTE Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            DataLoad = False
        Finally
            ' Runs after the normal path, the not-found Exit Sub and the Catch block alike; the
            ' checks cover a failure before the reader or connection was created.
            If dr IsNot Nothing Then dr.Close()
            If cn IsNot Nothing Then cn.Dispose()
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Disposing the form closes it, and FlushMemory is called afterwards.
        Dispose()
        FlushMemory()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' The delete menu item runs ToolStripButton1's click handler, so both commands share one
        ' delete path.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Moves focus to ComboBoxEdit3.
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        FlushMemory()
    End Sub


    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Offers both sides but preselects the one that balances the totals. With TotCrAmt 500 and
        ' TotDbAmt 300, DrTo is selected. With the totals reversed, CrBy is selected. When they
        ' are equal, the picker is hidden and focus moves to the narration.
        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                'Same as going into design mode on the control and deleting all items in the Items property
                .Properties.Items.Clear()
                'adds a new row to the combobox item list
                'same as going into design mode on the control and adding items
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                'selects the first item
                'Same as selecting an index in the combobox designmode
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With ComboBoxEdit1
                'clears all data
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
    ''' On Return or Tab, applies the chosen side to the current grid row. DrTo moves a positive
    ''' amount from column 3 into column 2, CrBy moves it from column 2 into column 3, and the
    ''' source cell is emptied. DataGridView1 must have a current row.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1

                ' Column 1 of the same row becomes the current cell before the amounts are moved.
                .CurrentCell = .Item(1, DataGridView1.CurrentRow.Index)
                ' If the amount is already on the chosen side, the Val check finds the other
                ' column empty or zero and nothing changes.
                If ComboBoxEdit1.Text = DrTo Then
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
    ''' Moves the amount between columns 2 and 3 as the KeyDown handler does, but whenever the
    ''' selection changes and without moving the current cell; it also requires a current grid row.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DataGridView1
            If ComboBoxEdit1.Text = DrTo Then
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                ' A positive amount in column 2 is moved into column 3 and column 2 is emptied, so
                ' a row with 400 under column 2 ends with 400 under column 3.
                If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If
            End If
        End With
    End Sub


End Class
