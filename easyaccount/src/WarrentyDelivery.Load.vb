' Sets up and runs the customer claim delivery form. LoadSettings clears the form's ID fields and
' fills the service-ledger, cash/bank-ledger and call-type combo boxes from SQL Server. It also
' proposes the next delivery number and limits the date editors to the accounting period. The Load
' event runs it for a new entry; LoadFromDaybook runs it itself, sets LoadFrom and passes the
' entry to DataReload. Typing in TextEdit2 refills the PartyMastQuery table, and the chosen grid
' row copies the address, CustomerID and LedgerID into the form. Editing DataGridView1's second
' and third columns floats an editor over the cell.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadFrom is set after LoadSettings runs, so the later Load event only hides
    ''' DGVClaimSubmitSub and does not reset the form. The entry reference and CallFrom go straight
    ''' on to DataReload.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, _
                               ByVal CallFrom As Byte)
        LoadSettings()
        LoadFrom = True
        Call DataReload(ExEntryRefNo, CallFrom)
    End Sub

    Private Sub LoadServiceLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConString)
            con.Open()
            ' Picks active ledgers of the current company under the 'Service Income' group that
            ' have a LedgerMastYear row for the current year. A ledger also needs a 'Service'
            ' voucher row in VTypeStru whose GroupName matches either its sub-group or its group
            ' name.
            Dim strSql As String = "SELECT LedgerMast.LedgerName, " & _
                "GrpMast.SubGroup, LedgerMast.LedgerID " & _
                "FROM LedgerMast INNER JOIN " & _
                "GrpMast ON LedgerMast.GroupID = " & _
                "GrpMast.GroupID INNER JOIN " & _
                "LedgerMastYear ON LedgerMast.LedgerID = " & _
                "LedgerMastYear.LedgerID INNER JOIN " & _
                "VTypeStru ON " & _
                "VTypeStru.GroupName = GrpMast.SubGroup OR " & _
                "VTypeStru.GroupName = GrpMast.GroupName " & _
                "WHERE (GrpMast.GroupName IN " & _
                "('Service Income')) " & _
                "AND (LedgerMast.Active = 'True') AND " & _
                "(LedgerMast.CompID = @CompID) AND " & _
                "(VTypeStru.IsSubGroup = 'False') AND " & _
                "(VTypeStru.VoucherName = 'Service') AND " & _
                "(LedgerMastYear.Year = @Year) " & _
                "ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(strSql, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ComboBoxEdit5.Properties.Items.Clear()
            If reader.HasRows Then
                Do While reader.Read()
                    With ComboBoxEdit8
                        ' Each item is built from the ledger name and its ID, so the selected
                        ' entry carries the ID as well as the text shown.
                        .Properties.Items.Add( _
                          New LedList(reader("ledgername"), _
                                    reader("ledgerid")))
                    End With
                Loop
                ' The alphabetically first ledger is preselected. With no rows the combo stays
                ' empty and SelectedIndex is left untouched.
                ComboBoxEdit8.SelectedIndex = 0
            End If
        End Using
    End Sub

    Private Sub LoadCashBankLedgers()
        ComboBoxEdit5.Properties.Items.Clear()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConString)
            con.Open()
            ' Takes active ledgers of the company in the 'Bank Accounts' or 'Cash on Hand'
            ' sub-groups. Unlike the service ledgers, there is no year filter here.
            Dim strSql As String = "SELECT GrpMast.SubGroup, " & _
                                    "LedgerMast.LedgerID, " & _
                                    "LedgerMast.LedgerName " & _
                                    "FROM LedgerMast INNER JOIN " & _
                                    "GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " & _
                                    "WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR " & _
                                    "GrpMast.SubGroup IN ('Cash on Hand')) AND " & _
                                    "(LedgerMast.Active = 'True') " & _
                                    "AND (LedgerMast.CompID = @CompID) " & _
                                    "ORDER BY LedgerMast.LedgerName"

            Dim cmd As New SqlCommand(strSql, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    ComboBoxEdit5.Properties.Items.Add( _
                      New LedList(reader("ledgername"), _
                                reader("ledgerid")))
                Loop
                ComboBoxEdit5.SelectedIndex = 0
            End If

        End Using
    End Sub

    Private Sub LoadCallTypes()
        ComboBoxEdit9.Properties.Items.Clear()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConString)
            con.Open()
            ' GROUP BY returns each service type already stored in claimDelivery once.
            Dim cmd As New SqlCommand("SELECT servicetype FROM claimDelivery GROUP BY servicetype", con)
            Dim reader As SqlDataReader = _
            cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    Do While .Read()
                        ComboBoxEdit9.Properties.Items.Add(reader("servicetype"))
                    Loop
                End If
            End With
            ' Appended after the stored types on every load, so the list holds at least this entry
            ' even when claimDelivery is empty.
            ComboBoxEdit9.Properties.Items.Add("Warrenty Without Charge")
        End Using
    End Sub

    Private Sub LoadSettings()
        Me.Text = FText("Customer Claim Material Delivery")
        ' The table adapters take the connection string from the configuration file, the same one
        ' the hand-written queries use.
        Me.TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAClaimSub.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' IDs go back to 0 before any customer or delivery is chosen for the new entry.
        CustomerID = 0
        ItemMasterGridIDX = 0
        DeliveryID = 0
        ' With DataLoad False, the DataGridView1 cell handlers are allowed to open their floating
        ' editors.
        DataLoad = False
        LoadServiceLedgers()
        LoadCashBankLedgers()
        LoadCallTypes()
        Label3.Text = NextOrderNo()
        ' MinValue and MaxValue come from CSFromDate and CSToDate formatted with CSDateFormat, so
        ' each date editor accepts only dates in that range and starts at CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate
        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate
        DateEdit7.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit7.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit7.DateTime = CSLastDate
        DateEdit1.Focus()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                       ByVal e As System.EventArgs) _
                       Handles Timer1.Tick
        ' Each tick flips the label's visibility, which makes the warning blink. It is turned on
        ' when no customer matches and off once one is picked.
        If Not ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = True
        Else : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SalesReturn_FormClosing(ByVal sender As Object, ByVal e As _
         System.Windows.Forms.FormClosingEventArgs) _
         Handles Me.FormClosing
        ' Closing disposes the form and then calls FlushMemory.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub WarrentyDelivery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The full setup runs only on a plain open; a daybook open has already done it in
        ' LoadFromDaybook.
        If Not LoadFrom Then
            LoadSettings()
        Else
            DGVClaimSubmitSub.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets to a blank entry by disposing the components container and every child control,
        ' then rebuilding the designer layout and running LoadSettings again.
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 is
        ' always the next control until the count reaches zero.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ' Menu items forward to the toolbar buttons, so each action is handled in one place.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindEntryToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Takes the highest deliveryrefno for the current company and year and adds one. For example,
    ''' stored numbers 7, 5 and 3 give 8, and no rows gives 1, so numbering starts again for each
    ''' company and year.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        NextOrderNo = 0
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConString)
            con.Open()
            Dim strSql As String = "SELECT deliveryrefno " & _
                "FROM claimdelivery WHERE CompID =@CompID and  " & _
                "year=@Year " & _
                "ORDER BY deliveryRefno DESC"
            Dim cmd1 As New SqlCommand(strSql, con)
            cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd1.Parameters.AddWithValue("@Year", CurAcYear)
            Dim reader1 As SqlDataReader = _
            cmd1.ExecuteReader()
            With reader1
                If .HasRows Then
                    .Read()
                    NextOrderNo = (reader1("deliveryRefno") + 1)
                Else : NextOrderNo = 1
                End If
            End With
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is dropped so a keystroke does not
        ' wipe the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        ' Enter or Tab moves on to the customer name.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        ' An empty box lists every CUSTOMER party of the company for the current year. Any text
        ' switches to the name-pattern fill.
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "CUSTOMER", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "CUSTOMER", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown

        ' Cell values are read without type checks; the handler at the end decides which failures
        ' are skipped.
        On Error GoTo MyErrorHandler

        ' Arrow keys hand focus to the grid so a row can be picked, but only when the fill
        ' returned rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Concatenating with an empty string turns a DBNull cell into an empty text
                    ' instead of a cast error.
                    TextEdit3.Text = .Item(streetcol.Index, .CurrentRow.Index).Value & ""
                    TextEdit4.Text = .Item(areacol.Index, .CurrentRow.Index).Value & ""
                    TextEdit5.Text = .Item(placecol.Index, .CurrentRow.Index).Value & ""
                    TextEdit6.Text = .Item(pincodecol.Index, .CurrentRow.Index).Value & ""
                    ' The IDs are assigned without that guard. A null cell raises error 13, and
                    ' the handler resumes at the next line, so the rest of the fields still fill.
                    CustomerID = .Item(partyidcol.Index, .CurrentRow.Index).Value
                    LedgerID = .Item(ledgeridcol.Index, .CurrentRow.Index).Value
                    ' The name is set last: its TextChanged refills the list and moves the current row.
                    TextEdit2.Text = .Item(namecol.Index, .CurrentRow.Index).Value
                    TextEdit8.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' No match: the text is cleared, the status label starts blinking and a message
                ' asks for a customer.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub

MyErrorHandler:
        ' Error 13 is a type mismatch, such as a null cell cast to a number, and is skipped. Any
        ' other error is shown with its number, and the handler then ends.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        PartyMastQueryDataGridView.Visible = True
        ' Runs on every change, including text set by code, and uses the same two fills as the
        ' GotFocus handler.
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "CUSTOMER", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "CUSTOMER", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Focus cannot leave the name box while it is blank or the grid has no matching rows. This
        ' keeps a customer selection in place before the rest of the form is used.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a row directly in the grid with Enter or Tab fills the same fields as the name
    ''' box's Enter path.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown

        On Error GoTo MyErrorHandler

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item(streetcol.Index, .CurrentRow.Index).Value & ""
                TextEdit4.Text = .Item(areacol.Index, .CurrentRow.Index).Value & ""
                TextEdit5.Text = .Item(placecol.Index, .CurrentRow.Index).Value & ""
                TextEdit6.Text = .Item(pincodecol.Index, .CurrentRow.Index).Value & ""
                CustomerID = .Item(partyidcol.Index, .CurrentRow.Index).Value
                LedgerID = .Item(ledgeridcol.Index, .CurrentRow.Index).Value
                TextEdit2.Text = .Item(namecol.Index, .CurrentRow.Index).Value
                TextEdit8.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub

MyErrorHandler:
        ' As in the name box, type mismatches from null cells are skipped and other errors are
        ' shown.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' DataLoad being True suppresses the editors while the grid is being filled.
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Only the second and third columns get a floating editor. Column 0 and columns
                ' past 2 are left to the grid.
                If e.ColumnIndex > 2 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to place the editor over the cell in the grid's parent. Its size
                    ' is taken from the current cell.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Repeats the click logic so that moving into a cell with the keyboard also opens the
        ' matching editor.
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex > 2 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
            End If
        End With
    End Sub
End Class
