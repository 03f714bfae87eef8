' Loads a saved receipt voucher into the AcReceipt entry screen and handles a few menu, toolbar
' and side-selection events. Two near-identical loaders read every transdata row for one entry
' number, with voucher type Receipt, the current year and the company, in slno order. For each
' record they write the header fields and then two grid rows into DataGridView1: the ledger line,
' then a balance line. They also set the form-wide DrTo and CrBy labels, which ComboBoxEdit1's
' handlers later offer and match against, and they keep DataLoad True while the grid fills.
' ComboBoxEdit1's handlers move a line's amount between grid columns 2 and 3 according to the
' chosen side, using TotCrAmt and TotDbAmt to pick a default.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository

Imports System.Data.SqlClient
Imports System.Math
Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the entry whose number is typed or picked in ComboBoxEdit4. Val reads only the leading
    ''' number, so "15A" queries entry 15 and text with no leading digits queries entry 0. Unlike
    ''' ExDataLoad, it leaves modkey alone and ends by focusing the date.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Dim MyConn As SqlConnection = Nothing
        Dim MyRead As SqlDataReader = Nothing
        Try

            ' Grid row index for the next write. It starts at 0 and advances twice per record, so
            ' with two records the ledger lines land on rows 0 and 2 and the balance lines on rows
            ' 1 and 3.
            Dim TotAmount As Integer
            Dim CurBal As Decimal = 0
            Dim CurDrCr As String = ""

            Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
            MyConn = New SqlConnection(ConStr)
            MyConn.Open()

            Dim MyCmd As SqlCommand = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Receipt' and year=@year and compid=@compid order by slno", MyConn)
            MyCmd.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            ' A CurAcYear of Nothing is sent as an empty string, so the parameter always carries a
            ' value.
            MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            MyRead = MyCmd.ExecuteReader
            If MyRead.HasRows = True Then
                ' The grid is cleared only after rows are known to exist, so an unknown number
                ' leaves the entry already on screen intact.
                DataGridView1.Rows.Clear()

                Do While MyRead.Read
                    ' These header fields are rewritten from every record, and after the loop they
                    ' hold the last record's values, as do the narration and reference fields.
                    Label3.Text = MyRead.Item("entryrefno")
                    ' The date passes through a string in CSDateFormat and is converted back to a
                    ' DateTime.
                    Me.DateEdit1.DateTime = Format(MyRead.Item("date"), CSDateFormat)
                    DirectEntry = MyRead.Item("entrydirectly")
                    ComboBoxEdit7.Text = MyRead.Item("vouchername")
                    Me.DataLoad = True

                    With DataGridView1

                        .Rows.Add()
                        ' The comparison trims the column, but DrTo and CrBy receive the untrimmed
                        ' value, which is what ComboBoxEdit1 later lists and compares. A value
                        ' other than Dr, To, Cr or By leaves both unchanged.
                        If Trim(MyRead.Item("DrCr")) = "Dr" Or Trim(MyRead.Item("DrCr")) = "To" Then
                            DrTo = MyRead.Item("DrCr")
                        ElseIf Trim(MyRead.Item("DrCr")) = "Cr" Or Trim(MyRead.Item("DrCr")) = "By" Then
                            CrBy = MyRead.Item("DrCr")
                        End If
                        .Item("DrCrcol", TotAmount).Value = MyRead.Item("DrCr")
                        .Item("detailscol", TotAmount).Value = MyRead.Item("ledgername")
                        .Item("taxtypecol", TotAmount).Value = MyRead.Item("taxtype")
                        .Item("taxpercol", TotAmount).Value = MyRead.Item("taxper")
                        ' At most one amount column is filled. A positive debit wins, a positive
                        ' credit is used otherwise, and a record with both zero shows neither.
                        If MyRead.Item("debit") > 0 Then
                            .Item("debitcol", TotAmount).Value = Format(MyRead.Item("debit"), CSGenDecNos)
                        ElseIf MyRead.Item("credit") > 0 Then
                            .Item("creditcol", TotAmount).Value = Format(MyRead.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", TotAmount).Value = MyRead.Item("ledgerid")
                        TextEdit4.Text = MyRead.Item("narration")
                        TextEdit14.Text = MyRead.Item("refno")

                        TotAmount = TotAmount + 1
                        .Rows.Add()
                        ' The second row of each record shows the ledger's balance from
                        ' CurLedBalance, either as at the voucher date or as at CSToDate,
                        ' depending on ShowBalOnEntryDate.
                        If ShowBalOnEntryDate = True Then
                            Dim CurBalance As Dictionary(Of Decimal, String) = CurLedBalance(MyRead.Item("ledgerid"), Me.DateEdit1.DateTime, CurAcYear)
                            For Each akt As KeyValuePair(Of Decimal, String) In CurBalance
                                ' The last pair enumerated wins. The key passes through
                                ' CSGenDecNos formatting, so it is rounded to that format before
                                ' being stored back as a Decimal.
                                CurBal = Format(akt.Key, CSGenDecNos)
                                CurDrCr = akt.Value
                            Next
                        Else
                            Dim CurBalance As Dictionary(Of Decimal, String) = CurLedBalance(MyRead.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each akt As KeyValuePair(Of Decimal, String) In CurBalance
                                CurBal = Format(akt.Key, CSGenDecNos)
                                CurDrCr = akt.Value
                            Next
                        End If

                        .Item("detailscol", TotAmount).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", TotAmount).Value = Format(CurBal, CSGenDecNos)

                        .Item("curDrCr", TotAmount).Value = CurDrCr

                        ' The colour sets the balance line apart from the ledger lines above it.
                        .Item("detailscol", TotAmount).Style.ForeColor = Color.DarkMagenta
                        TotAmount = TotAmount + 1
                    End With
                Loop
                ' DataLoad is cleared here and in the Catch, so a read that fails part way through
                ' does not leave it set.
                Me.DataLoad = False
            Else
                MessageBox.Show("Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit4.SelectAll()
                ComboBoxEdit4.Focus()
                ' Exit Sub still runs the Finally block, so the reader and connection are released
                ' on this path too.
                Exit Sub

            End If

            Me.DateEdit1.Focus()

            MyCmd = Nothing
            MyConn.Close()
            MyConn.Dispose()
            MyRead.Close()
            Me.GroupControl1.Visible = True
        Catch ex As Exception
            ' Shows the exception text and number, followed by the not-found message, so any
            ' failure produces both boxes, not only a missing entry.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DataLoad = False

        Finally
            ' Runs on every path, including the early exit and the Catch. After the success path's
            ' own cleanup, these repeated Close and Dispose calls have no further effect.
            If MyRead IsNot Nothing Then MyRead.Close()
            If MyConn IsNot Nothing Then MyConn.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim EntryRefNo As Integer
        ' Integer.TryParse is stricter than the Val used by ComboBoxEdit4's loader: "12abc" is
        ' rejected here rather than read as 12.
        If Integer.TryParse(ComboBoxEdit2.Text, EntryRefNo) Then
            ExDataLoad(EntryRefNo)
        End If
    End Sub

    ''' <summary>
    ''' The caller loads only text that parses as a whole number; other text, including an empty
    ''' picker, loads nothing.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefNo As Integer)
        Dim MyConn As SqlConnection = Nothing
        Dim MyRead As SqlDataReader = Nothing
        Try

            Dim TotAmount As Integer
            Dim CurBal As Decimal = 0
            Dim CurDrCr As String = ""

            Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
            MyConn = New SqlConnection(ConStr)
            MyConn.Open()

            Dim MyCmd As SqlCommand = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Receipt' and year=@year and compid=@compid order by slno", MyConn)
            MyCmd.Parameters.AddWithValue("@entryrefno", ExEntryRefNo)
            MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            MyRead = MyCmd.ExecuteReader
            If MyRead.HasRows = True Then
                DataGridView1.Rows.Clear()

                Do While MyRead.Read
                    Label3.Text = MyRead.Item("entryrefno")
                    Me.DateEdit1.DateTime = Format(MyRead.Item("date"), CSDateFormat)
                    DirectEntry = MyRead.Item("entrydirectly")
                    ComboBoxEdit7.Text = MyRead.Item("vouchername")
                    Me.DataLoad = True
                    ' Only this loader sets modkey; the ComboBoxEdit4 loader does not.
                    modkey = True
                    With DataGridView1

                        .Rows.Add()
                        If Trim(MyRead.Item("DrCr")) = "Dr" Or Trim(MyRead.Item("DrCr")) = "To" Then
                            DrTo = MyRead.Item("DrCr")
                        ElseIf Trim(MyRead.Item("DrCr")) = "Cr" Or Trim(MyRead.Item("DrCr")) = "By" Then
                            CrBy = MyRead.Item("DrCr")
                        End If
                        .Item("DrCrcol", TotAmount).Value = MyRead.Item("DrCr")
                        .Item("detailscol", TotAmount).Value = MyRead.Item("ledgername")
                        .Item("taxtypecol", TotAmount).Value = MyRead.Item("taxtype")
                        .Item("taxpercol", TotAmount).Value = MyRead.Item("taxper")
                        If MyRead.Item("debit") > 0 Then
                            .Item("debitcol", TotAmount).Value = Format(MyRead.Item("debit"), CSGenDecNos)
                        ElseIf MyRead.Item("credit") > 0 Then
                            .Item("creditcol", TotAmount).Value = Format(MyRead.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", TotAmount).Value = MyRead.Item("ledgerid")
                        TextEdit4.Text = MyRead.Item("narration")
                        TextEdit14.Text = MyRead.Item("refno")

                        TotAmount = TotAmount + 1
                        .Rows.Add()
                        If ShowBalOnEntryDate = True Then
                            Dim CurBalance As Dictionary(Of Decimal, String) = CurLedBalance(MyRead.Item("ledgerid"), Me.DateEdit1.DateTime, CurAcYear)
                            For Each akt As KeyValuePair(Of Decimal, String) In CurBalance
                                CurBal = Format(akt.Key, CSGenDecNos)
                                CurDrCr = akt.Value
                            Next
                        Else
                            Dim CurBalance As Dictionary(Of Decimal, String) = CurLedBalance(MyRead.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each akt As KeyValuePair(Of Decimal, String) In CurBalance
                                CurBal = Format(akt.Key, CSGenDecNos)
                                CurDrCr = akt.Value
                            Next
                        End If

                        .Item("detailscol", TotAmount).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", TotAmount).Value = Format(CurBal, CSGenDecNos)

                        .Item("curDrCr", TotAmount).Value = CurDrCr

                        .Item("detailscol", TotAmount).Style.ForeColor = Color.DarkMagenta
                        TotAmount = TotAmount + 1
                    End With
                Loop
                Me.DataLoad = False
                ' Clearing CurrentCell leaves no current row. ComboBoxEdit1's handlers read
                ' CurrentRow.Index, so a cell must be selected before they run.
                Me.DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' On a missing entry this clears the picker text, whereas ComboBoxEdit4's loader
                ' selects its text instead.
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                Exit Sub

            End If

            ' Focus goes to the voucher name picker only when it offers more than one name;
            ' otherwise it goes to the reference number field.
            If Me.ComboBoxEdit7.Properties.Items.Count > 1 Then
                Me.ComboBoxEdit7.Focus()
            Else
                Me.TextEdit14.Focus()
            End If

            MyCmd = Nothing
            MyConn.Close()
            MyConn.Dispose()
            MyRead.Close()
            Me.GroupControl1.Visible = True
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DataLoad = False

        Finally
            If MyRead IsNot Nothing Then MyRead.Close()
            If MyConn IsNot Nothing Then MyConn.Dispose()
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        ' Disposing closes the form and its controls, and FlushMemory then runs with the form
        ' already gone. ExitToolStripMenuItem does the same.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' Routes the menu command through ToolStripButton1's Click handler, so the menu and the
        ' toolbar share one delete path.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Each time the picker gains focus, it rebuilds its two items from DrTo and CrBy, clearing
    ''' first so they do not pile up. It then preselects the side that would balance the totals:
    ''' credits of 500 against debits of 300 select DrTo, and debits above credits select CrBy.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.GotFocus

        If TotCrAmt > TotDbAmt Then
            With Me.ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With Me.ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            ' Equal totals mean the voucher already balances, so the picker is hidden and focus
            ' moves to the narration field instead.
            Me.GroupControl1.Visible = True
            Me.TextEdit4.Focus()
            Me.ComboBoxEdit1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Enter or Tab moves the current cell to column 1 of the same row, then repeats the side
        ' swap done on selection change.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            DataGridView1.CurrentCell = DataGridView1.Item(1, DataGridView1.CurrentRow.Index)
            If Me.ComboBoxEdit1.Text = DrTo Then
                ' Val of an empty cell is 0, so an empty source is skipped. Any positive leading
                ' number moves the whole cell value across and blanks the source.
                If Val(DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                    Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value
                    Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = ""
                End If
            ElseIf Me.ComboBoxEdit1.Text = CrBy Then
                If Val(DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                    Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                    Me.DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the side swap as soon as the selection changes. For example, choosing DrTo with 250
    ''' in column 3 moves 250 to column 2 and blanks column 3. A later Enter then finds Val("") = 0
    ''' and leaves the row alone.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If Me.ComboBoxEdit1.Text = DrTo Then
            If Val(DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value
                Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = ""
            End If
        ElseIf Me.ComboBoxEdit1.Text = CrBy Then
            If Val(DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value
                Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = ""
            End If
        End If
    End Sub


End Class
