' Prepares and drives a cash payment entry form. LoadSettings sets the date limits, the next
' voucher number and the cash ledger's balance. The grid handlers lay TextEdit1 and TextEdit2 over
' cells in even-numbered rows, and the ledger lookup grid fills the current row and writes balance
' details into the row below it. The DataLoad flag turns off the overlay handlers while the grid
' is being filled by code. An overlay's visibility marks an edit that CellLeave still has to write
' back.
Imports System.Data.SqlClient

Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        ' Settings are loaded before ExDataLoad runs, and LoadFrom is set only after both have
        ' finished.
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()

        Me.Text = GeneralSetting.FText("Multy Cash Payment Entry")

        ' All three date editors get the same range and start on CSLastDate, so no date outside
        ' that range can be picked.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        FindVouchers("Cash Payment")

        CurBalance.GetAllLedgerBalanceUpdated()

        DataGridView1.Columns(0).HeaderText = DrTo + "/" + CrBy

        ' LoadJournalNo returns the highest existing Cash Payment reference plus one, and Label3
        ' shows that number as the voucher number.
        JournalEntryRefNo = LoadJournalNo()
        Label3.Text = JournalEntryRefNo

        DirectEntry = True
        SelLedID = 0

        IsFromBulkEntry = False


        modkey = False

        ' Both table adapters read their connection string from the same app setting as the direct
        ' queries in this class.
        TALedMastQuery.Connection.ConnectionString = _
               System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        TANarration.Connection.ConnectionString = _
                             System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' The user is sent to ComboBoxEdit5 only when it offers more than one item to choose from,
        ' and otherwise to TextEdit3.
        If ComboBoxEdit5.Properties.Items.Count > 1 Then
            ComboBoxEdit5.Focus()
        Else
            TextEdit3.Focus()
        End If
        DirectEntry = True
        ' The balance query below reads CashLedgerID, so this call has to come first.
        FindCashLedgerID()

        Dim myConnectionstring As String
        myConnectionstring = _
                           System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using mycon As New SqlClient.SqlConnection(myConnectionstring)
            mycon.Open()
            Dim Mydatareader As SqlClient.SqlDataReader
            ' The year is passed as a parameter; a Nothing CurAcYear is sent as an empty string.
            ' The ledger and company IDs are written into the query text.
            Dim MyQuery As String = "SELECT curbalance, curdrcr FROM ledgermastyear WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"

            Dim MyCMD As New SqlClient.SqlCommand(MyQuery, mycon)
            MyCMD.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' CloseConnection closes the connection when the reader closes; the Using block also
            ' disposes the connection at its end.
            Mydatareader = MyCMD.ExecuteReader(CommandBehavior.CloseConnection)
            With Mydatareader
                ' If the cash ledger has no row for this year, Label8 keeps its previous text.
                If .HasRows Then
                    .Read()
                    Me.Label8.Text = Format(.Item("curbalance"), CSGenDecNos) & " " & .Item("curdrcr")
                End If
            End With
        End Using

        With Me.DataGridView1
            ' Only the display order of columns 2 and 3 is swapped. Their indexes stay the same,
            ' so code that uses Columns(2) or Columns(3) still reaches the same data.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each timer tick flips the status label's visibility, which makes it blink until the
        ' lookup handler turns the timer off.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub AcCashPayment_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub

        With Me.DataGridView1
            If (e.RowIndex >= 0) Then
                ' The test passes for rows 0, 2, 4 and so on, which are the entry rows. The odd
                ' row under each one holds the balance details written by the ledger lookup.
                If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                    'DrCr Address
                    If e.ColumnIndex = 1 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' The cell rectangle is measured inside the grid, so the grid's Left and
                        ' Top are added to place the overlay in the grid's parent.
                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                .CurrentCell.Size.Width, _
                                                .CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If

                    ' The amount overlay in column 2 opens only on rows whose column 0 reads "Dr"
                    ' or "To".
                    If (.Item(0, e.RowIndex).Value = "Dr") Or (.Item(0, e.RowIndex).Value = "To") Then
                        If e.ColumnIndex = 2 Then
                            TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                    .CurrentCell.Size.Width, _
                                                    .CurrentCell.Size.Height)
                            TextEdit2.Visible = True
                            TextEdit2.Focus()
                        End If
                    End If

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' This repeats the CellClick logic so that keyboard moves into a cell open the same overlays;
    ''' a change to one handler has to be made in the other as well.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub

        With Me.DataGridView1
            If (e.RowIndex >= 0) Then
                If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                    'DrCr Address
                    If e.ColumnIndex = 1 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                .CurrentCell.Size.Width, _
                                                .CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If

                    If (.Item(0, e.RowIndex).Value = "Dr") Or (.Item(0, e.RowIndex).Value = "To") Then
                        If e.ColumnIndex = 2 Then
                            TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                    .CurrentCell.Size.Width, _
                                                    .CurrentCell.Size.Height)
                            TextEdit2.Visible = True
                            TextEdit2.Focus()
                        End If
                    End If

                End If
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' A fully selected date loses its selection, so the next keystroke does not replace the
        ' whole date.
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' An empty grid gets a pair of rows: an entry row and a details row, which the lookup
            ' handler writes into.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
            End If
            DataGridView1.Item(0, 0).Value = DrTo
            ' Moving into column 1 fires CellEnter, which opens the TextEdit1 overlay on the first
            ' row.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With Me.DataGridView1
            ' Text goes back into the cell only if its overlay is still visible, so leaving a cell
            ' that had no overlay writes nothing.
            If (e.RowIndex = 0) Or Val(e.RowIndex Mod 2) = 0 Then
                'DrCr Address
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If

                If e.ColumnIndex = 2 Then
                    If TextEdit2.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
            End If

        End With
    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim CurBal As Decimal = 0
        Dim DrCr As String = ""
        ' Runs only when a row is selected in the lookup grid; any other key does nothing.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With Me.LedMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                'Find Tax Type
                Try
                    Dim myConnectionString As String = _
                         System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using mycon As New SqlClient.SqlConnection(myConnectionString)
                        mycon.Open()
                        Dim myQuery As String
                        ' The tax query matches on year, ledger ID and ledger name together. If
                        ' nothing matches, the row gets a tax rate of "0.00" and an empty tax
                        ' type.
                        myQuery = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =" & GeneralSetting.MyCompanyID
                        Dim mycmd As New SqlCommand(myQuery, mycon)
                        mycmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        mycmd.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        mycmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                        Dim myDataReader As SqlDataReader = mycmd.ExecuteReader
                        If myDataReader.HasRows = True Then
                            myDataReader.Read()
                            ' Only ledgers marked as duty or tax copy their rate and tax type into
                            ' the entry row.
                            If myDataReader.Item("isdutytax") = True Then
                                Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = myDataReader.Item("dttax")
                                Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = myDataReader.Item("dutytaxtype")
                                If myDataReader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf myDataReader.Item("Calcmethod") = "Additional Duty" Then
                                ElseIf myDataReader.Item("calcmethod") = "On Total Sales" Then
                                ElseIf myDataReader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf myDataReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                End If
                            Else
                                Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch ex As Exception
                    ' If the lookup fails, the handler stops here. The ledger ID, balance and
                    ' cursor move below are skipped, and the lookup grid stays visible.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try

                Me.DataGridView1.Item("LedgerIDCol", Me.DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                ' The balance is taken as of the entry date when ShowBalOnEntryDate is set, and as
                ' of CSToDate otherwise.
                If ShowBalOnEntryDate = True Then
                    'Cur Balance
                    Dim tmp As Dictionary(Of Decimal, String) = _
                                      CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    Dim item As KeyValuePair(Of Decimal, String)
                    ' If the dictionary holds several pairs, the last one wins. If it is empty,
                    ' CurBal stays 0 and DrCr stays empty.
                    For Each item In tmp
                        Label8.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        CurBal = Format(item.Key, CSGenDecNos)
                        DrCr = item.Value
                    Next
                Else
                    'Cur Balance
                    Dim tmp As Dictionary(Of Decimal, String) = _
                                      CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    Dim item As KeyValuePair(Of Decimal, String)
                    For Each item In tmp
                        Label8.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        CurBal = Format(item.Key, CSGenDecNos)
                        DrCr = item.Value
                    Next

                End If

                ' This writes into CurrentRow.Index + 1, so the row below the current one must
                ' exist, such as the pair added by DateEdit1_KeyDown.
                Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & DrCr
                Me.DataGridView1.Item("curamt", Me.DataGridView1.CurrentRow.Index + 1).Value = Format(CurBal, CSGenDecNos)
                Me.DataGridView1.Item("CurDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value = DrCr
                Me.DataGridView1.Item("detailscol", Me.DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
            End With
            Me.DataGridView1.Item("DetailsCol", Me.DataGridView1.CurrentRow.Index).Value = TextEdit1.Text


            With Me.DataGridView1
                ' Coming from column 1, a DrTo row moves to column 2 and a CrBy row moves two
                ' columns to column 3.
                If .Item(0, Me.DataGridView1.CurrentRow.Index).Value = DrTo Then
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, Me.DataGridView1.CurrentRow.Index)
                ElseIf .Item(0, Me.DataGridView1.CurrentRow.Index).Value = CrBy Then
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, Me.DataGridView1.CurrentRow.Index)
                End If
            End With

            ' Closes the lookup, stops the blinking status label and clears any error marks.
            Me.LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            Me.ErrorProvider1.Clear()
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Finds the highest entryrefno of type Cash Payment for the company and year and adds one, so
    ''' 41 gives 42 and an empty table gives 1. If an exception occurs, a message is shown and tmp
    ''' is returned as the Integer default 0.
    ''' </summary>
    Private Shared Function LoadJournalNo() As Integer
        Dim tmp As Integer
        Try
            Dim myConnectionstring As String
            myConnectionstring = _
                             System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using mycon As New System.Data.SqlClient.SqlConnection(myConnectionstring)
                mycon.Open()
                Dim myCommand As String
                ' The voucher type and company ID are written into the query text, and only the
                ' year is a parameter.
                myCommand = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype=" + Chr(39) + "Cash Payment" + Chr(39) + " and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                Dim mycmd As New System.Data.SqlClient.SqlCommand(myCommand, mycon)
                mycmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Using mydatareader As SqlClient.SqlDataReader = mycmd.ExecuteReader
                    If mydatareader.HasRows Then
                        mydatareader.Read()
                        tmp = mydatareader.Item("entryrefno") + 1
                    Else
                        tmp = 1
                    End If
                End Using
                mycon.Close()
            End Using
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return tmp
    End Function

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' With no rows there is nothing to copy. CurrentRow is assumed to be set whenever rows
            ' exist.
            If Me.NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = Me.NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                ' Puts the caret after the copied narration so that typing adds to it rather than
                ' replacing it.
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub

End Class
