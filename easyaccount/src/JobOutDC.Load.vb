' Runs the entry screen for a job-work finished delivery challan. LoadSettings sets up the
' connections, the date limits, the state counters and the next challan number. The new-entry
' button calls it again after it rebuilds all the controls. The party box drives a lookup grid
' that is refilled as the user types, and Enter or Tab copies the chosen row's address, party ID
' and ledger ID into the form. In the item grid, columns 1, 2, 5 and 6 are edited by floating
' editors laid over the cell, and CellLeave writes the editor's text back into the cell. While
' DataLoad is True no editor opens, and JobDCID decides which unit the unit combo starts on.
Imports easyaccount.EasyaccountDataSet
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Puts the form in its new-challan state. The connection strings are set before any adapter
    ''' Fill runs, the counters are reset to zero, and the next challan number is fetched last and
    ''' shown in Label3.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("JobWork Finished Delivery Challan")
        ' All three table adapters use the same AppSettings connection string. The party and
        ' job-card lookups in the focus and text handlers depend on this being set first.
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        TAJobCardInfo.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Each date editor is limited to CSFromDate..CSToDate and starts on CSLastDate. The bounds
        ' are formatted with CSDateFormat and parsed back with CDate, so that format must be one
        ' CDate can read under the current culture.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit2.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit2.DateTime = CSLastDate
        DateEdit5.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit5.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit5.DateTime = CSLastDate
        DateEdit6.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit6.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit6.DateTime = CSLastDate
        JobDCNumber = 0
        LedgerID = 0
        CustomerID = 0
        ItemMasterGridIDX = 0
        ' Reads the company flag once per reset and keeps it in UseSalesDescFrPurchase for the
        ' rest of the form's use.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        ' JobDCID of zero marks a new challan. The grid's unit-cell handlers test it to choose the
        ' main unit rather than the stored unit as the default.
        JobDCID = 0
        ' The grid's click, enter and leave handlers check DataLoad. Setting it False here lets
        ' the floating cell editors open.
        DataLoad = False
        ' Replaces the zero set above with one more than the highest stored number for this
        ' company and year.
        JobDCNumber = NextDCNo()
        Label3.Text = JobDCNumber
        DateEdit1.Focus()
    End Sub


    ''' <summary>
    ''' Each tick flips the status label's visibility, so it blinks while Timer1 is enabled. Timer1
    ''' is switched on when no party is chosen and off once one is picked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the salesdescfrpurchase column of the current company's compmast row, or False when
    ''' there is no such row. CloseConnection ties the connection's life to the reader, and the
    ''' Using block disposes it either way.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConnectionString)
            Dim ExecString As String = "SELECT salesdescfrpurchase, printformat FROM compmast WHERE compid=@compid"
            Dim cmd As New SqlCommand(ExecString, con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            con.Open()
            Dim RowReturned As Boolean = False
            Dim RdrDef As SqlDataReader
            RdrDef = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With RdrDef
                If .HasRows Then
                    .Read()
                    RowReturned = CBool(.Item("salesdescfrpurchase"))
                End If
            End With
            Return RowReturned
        End Using
    End Function

    ''' <summary>
    ''' Closing disposes the form and then calls MemoryManagement.FlushMemory, the same steps as the
    ''' Exit menu item.
    ''' </summary>
    Private Sub JobOutDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub


    Private Sub JobOutDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()

    End Sub
    ''' <summary>
    ''' Starts a fresh challan by rebuilding the form. Each control is disposed through index 0
    ''' because disposing a control removes it from its parent's Controls, so the loop ends when the
    ''' collection is empty. InitializeComponent then recreates the designer controls, and
    ''' LoadSettings gives them their defaults and a new challan number.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Computes the next challan number within one company and one accounting year. For example, if
    ''' the stored dcrefno values for this company and year are 1, 2 and 7, the top row is 7 and the
    ''' result is 8. With no rows the result is 1, so each new year starts again at 1.
    ''' </summary>
    Private Function NextDCNo() As Integer
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConnectionString)
            Dim ExecString As String = "SELECT TOP 1 dcrefno FROM JobOutDCMain WHERE CompID =@compid and year=@year order by dcrefno DESC"
            Dim cmd As New SqlCommand(ExecString, con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A missing CurAcYear is sent as an empty string so the parameter always carries a
            ' value.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
            Dim RdrDef As SqlDataReader
            con.Open()
            RdrDef = cmd.ExecuteReader()
            If RdrDef.HasRows Then
                RdrDef.Read()
                NextDCNo = CInt(RdrDef.Item("dcrefno") + 1)
            Else
                NextDCNo = 1
            End If
        End Using
    End Function


    ''' <summary>
    ''' When the whole date text is selected, the selection is cleared so the next keystroke does
    ''' not replace the entire date. Enter or Tab moves on to the party name box.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            TextEdit2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows the party lookup grid on entry to the party box and fills it for this company and
    ''' year, limited to "Job Work" parties. An empty box loads every such party, and typed text
    ''' uses the Like query to narrow the list. TextChanged repeats this logic so the list follows
    ''' each keystroke. Load errors are shown in a message box and do not stop the form.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 (type mismatch), for example from assigning an empty cell value to a Text or
        ' ID, resumes at the next statement. That one field is left unchanged and the remaining
        ' fields are still copied. Any other error shows its number and description, and the
        ' handler ends.
        On Error GoTo es
        'Trap for UP or Down arrow key to pass focus to gridview
        If (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            ' Up or Down moves focus into the lookup grid only when it has rows to move through.
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        'Trap for Enter Key pressed and pick party information from dgpartymast gridview
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            ' Enter or Tab takes the grid's current row as the chosen party. It fills the address
            ' boxes, CustomerID and LedgerID, hides the grid, stops the blinking warning and moves
            ' to TextEdit7.
            If (PartyMastQueryDataGridView.RowCount > 0) Then
                With PartyMastQueryDataGridView
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    TextEdit7.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching party, the name is cleared, the blinking status warning and a
                ' message box ask for a customer, and focus returns to the box.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
es:
        If Err.Number = 13 Then
            Resume Next
        End If
        'Error other than type mismatched returns its values
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Leaving the party box is refused while the lookup grid is empty. A name matching no "Job
    ''' Work" party for this company and year therefore cannot be left in place. The check is on the
    ''' row count only, not on whether a row was picked.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picking a party from inside the grid copies the same fields as the party box's Enter
    ''' handling. The name is assigned last: assigning it raises TextChanged, which refills the
    ''' party query, so the other fields are read from the current row first. Error 13 again skips
    ''' only the field that failed.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo es
        'Trap for Enter Key pressed and pick party information from dgpartymast gridview
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub

es:
        If Err.Number = 13 Then
            Resume Next
        End If
        'Error other than type mismatched returns its values
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Opens a floating editor over the clicked item cell. Columns 1, 2 and 5 get TextEdit18, 19
    ''' and 20, and column 6 (unit) gets ComboBoxEdit4. Each editor is placed from the cell's
    ''' display rectangle, offset by the grid's Left and Top, and sized to the current cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Exits while DataLoad is True, so no editor opens over the cells.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" have no second unit to pick, so their unit cell
                ' gets no editor.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 6 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                ' The unit combo lists the row's main unit and inner unit. A new challan (JobDCID
                ' 0) starts on the main unit, and a saved challan starts on the stored qtyunitcol.
                ' A non-empty value already in the cell overrides both. For example, with main
                ' unit A, inner unit B and the cell holding B, the combo shows B.
                If e.ColumnIndex = 6 Then
                    If JobDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf JobDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    If Convert.ToString(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that reaching a cell by keyboard opens the same editor. A
    ''' mouse click into another cell raises both events, and the second call only places and
    ''' focuses the same editor again.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 6 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    If JobDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf JobDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    If Convert.ToString(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the floating editor's text back into the cell being left and hides the editor. The
    ''' Visible checks skip the write when no editor was opened for that cell, for example for
    ''' "Single" unit rows or while DataLoad was True, so the cell keeps its value. Only one column
    ''' test can match per event, so exiting early skips nothing else.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If ComboBoxEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Entering the column 1 editor shows the job-card lookup for the chosen customer, company and
    ''' year. An empty editor lists all of that customer's job cards, and typed text narrows the
    ''' list through the Like query. It relies on CustomerID having been set by picking a party
    ''' first.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        JobCardInfoDataGridView.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                TAJobCardInfo.FillByCustPartyRefNo(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, CustomerID)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAJobCardInfo.FillByCustPartyRefNoLike(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, TextEdit18.Text, CustomerID)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
