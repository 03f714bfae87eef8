' Sets up a screen for job work outward delivery challans. On load it points every table adapter
' at the configured connection string, limits four date editors to the accounting period, resets
' the party and grid state, and proposes the next challan number. A contractor is picked through
' TextEdit2 and PartyMastQueryDataGridView: each focus or text change refills the PartyMastQuery
' table, and Enter or Tab copies the current row's address and IDs into the form. DataGridView1 is
' edited through overlay controls that are placed over the cell on enter or click and written back
' on leave, while Timer1 blinks a status prompt until a contractor is chosen.
Imports System.Configuration

Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Puts the form into a blank new-challan state. It runs on Load and again after
    ''' ToolStripButton1 rebuilds every control, so any new form-level state has to be reset here as
    ''' well.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Job Work Outward Delivery Challan")
        ' The adapters must have their connection string before any Fill call, and TextEdit2's
        ' handlers fill TAPartyMastQuery as soon as the field gets focus.
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASubOrderFinishItem.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASubOrderSubItem.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPurBillAllDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The period bounds are turned into text in CSDateFormat and parsed back, so only the
        ' parts of the date that format keeps survive as the editor's limits.
        Me.DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        Me.DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        Me.DateEdit1.DateTime = CSLastDate
        Me.DateEdit2.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        Me.DateEdit2.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        Me.DateEdit2.DateTime = CSLastDate
        Me.DateEdit5.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        Me.DateEdit5.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        Me.DateEdit5.DateTime = CSLastDate
        Me.DateEdit6.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        Me.DateEdit6.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        Me.DateEdit6.DateTime = CSLastDate
        ' Zero in LedgerID and ContractorID means no contractor is picked yet; the party grid
        ' handlers set both from the chosen row.
        LedgerID = 0 : ContractorID = 0 : ItemMasterGridIDX = 0 : AllItemGridIDX = 0
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        ' SubDCID = 0 marks a new challan. The unit overlay in DataGridView1 reads it to choose
        ' mainunitcol, not qtyunitcol, as the starting unit.
        SubDCID = 0 : LoadingExData = False

        ' The number is read once per load from the highest stored dcrefno and is only shown in
        ' Label3 here.
        SubDCNumber = NextDCNo()
        Label3.Text = SubDCNumber

        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' CallFrom picks the target list: 1 fills ComboBoxEdit10 and 2 fills ComboBoxEdit7. Any other
    ''' value clears nothing and adds nothing, though the query still runs.
    ''' </summary>
    Private Sub LoadProcess(ByVal CallFrom As Byte)
        If CallFrom = 1 Then
            ' Clearing first keeps repeated calls from adding the same process twice.
            ComboBoxEdit10.Properties.Items.Clear()
        ElseIf CallFrom = 2 Then
            ComboBoxEdit7.Properties.Items.Clear()
        End If
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(ConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mySQL As String
            ' GROUP BY returns each distinct process once. With no WHERE clause the list spans
            ' every company and year in SuboutDCMain.
            mySQL = "SELECT process FROM suboutdcmain group by process"
            Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(mySQL, MyConnection)
            MyReader = MyCommand.ExecuteReader()
            'If the record Exists then 
            If MyReader.HasRows Then
                'Reads Each Record by 1 at a time
                Do While MyReader.Read()
                    If CallFrom = 1 Then
                        ' The reader matches the column name "Process" against the selected
                        ' "process" without regard to case, so the spelling difference still
                        ' resolves.
                        ComboBoxEdit10.Properties.Items.Add(MyReader.Item("Process"))
                    ElseIf CallFrom = 2 Then
                        ComboBoxEdit7.Properties.Items.Add(MyReader.Item("Process"))
                    End If
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes the prompt blink. The contractor
    ''' handlers enable the timer when no contractor matches and disable it, with the label hidden,
    ''' once one is picked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the salesdescfrpurchase flag for MyCompanyID. When the company has no row, the
    ''' function keeps its default value of False.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(ConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mySQL As String = "SELECT salesdescfrpurchase, printformat FROM compmast WHERE compid=@CompID"
            Dim MyCommand As New SqlClient.SqlCommand(mySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' disposes the connection in any case.
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    MyReader.Read()
                    ' The column value is converted to Boolean implicitly. A DBNull in this column
                    ' would raise an invalid cast instead of yielding False.
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Closing goes through the same Dispose and FlushMemory pair as the Exit menu item.
    ''' </summary>
    Private Sub SubOutDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose() : FlushMemory()
    End Sub

    Private Sub SubOutDC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub


    ''' <summary>
    ''' Rebuilds the form in place to start a fresh challan. Disposing a control also removes it
    ''' from Controls, so always disposing index 0 empties the collection and ends the loop.
    ''' InitializeComponent then recreates the designer controls, and LoadSettings restores the
    ''' defaults and fetches a new DC number.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose() : Do While Me.Controls.Count > 0 : Me.Controls(0).Dispose() : Loop : Me.Controls.Clear() : InitializeComponent() : LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose() : FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest dcrefno stored for the current company and accounting
    ''' year, so numbering restarts for each company and year. For example, if the top stored value
    ''' is 57, the result is 58; with no rows the result is 1.
    ''' </summary>
    Private Function NextDCNo() As Integer
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(ConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mySQL As String
            mySQL = "SELECT TOP 1 dcrefno FROM SubOutDCMain WHERE CompID = @CompID and year=@Year order by dcrefno DESC"
            Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(mySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@Year", CurAcYear)
            ' ORDER BY dcrefno DESC together with TOP 1 leaves at most one row: the current
            ' maximum.
            MyReader = MyCommand.ExecuteReader()
            'If the record Exists then 
            If MyReader.HasRows Then
                'Reads Each Record by 1 at a time
                MyReader.Read()
                NextDCNo = MyReader.Item("dcrefno") + 1
            Else
                NextDCNo = 1
            End If
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' The key is handled before the character reaches the editor. Collapsing a full selection
        ' keeps a typed digit from replacing the whole date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' LabelControl28 takes the date only while it still shows "-". After the first Enter
            ' or Tab, later date changes leave it alone.
            If LabelControl28.Text = "-" Then LabelControl28.Text = Format(DateEdit1.DateTime, "dd/MM/yyyy")
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Showing the grid and refilling it on focus means the list is current when the user arrives
    ''' at the field. The logic matches TextEdit2_TextChanged, so the two should change together.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                ' Blank text lists every contractor for the company and year, while typed text
                ' narrows the list through FillByPartyNameLike. A failed fill only shows the
                ' message and leaves the grid's previous rows in place.
                TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrEp
        ' Up or Down moves focus into the grid only when it has rows to move through; otherwise
        ' focus stays here.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then PartyMastQueryDataGridView.Focus() Else TextEdit2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Copies the grid's current row into the form, the same way
                    ' PartyMastQueryDataGridView_KeyDown does. With error 13 resumed, a field
                    ' whose cell holds a null is skipped and the copy goes on, so that text box
                    ' keeps its old text.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    TextEdit7.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no match, clearing the text raises TextChanged, which refills the grid with
                ' all contractors. Timer1 then blinks the prompt until a row is picked.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CONTRACTOR NAME..!!", MsgBoxStyle.Information, "CONTRACTOR NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrEp:
        ' Error 13 is a type mismatch, such as assigning a DBNull cell to Text. Resume Next skips
        ' only the failing statement, and any other error is reported and ends the handler.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refilling on every keystroke keeps the visible grid filtered to the typed text. The logic
    ''' mirrors TextEdit2_GotFocus.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Focus cannot leave the field while the typed text matches no contractor. The check
        ' counts grid rows only, not whether ContractorID was set.
        If PartyMastQueryDataGridView.RowCount <= 0 Then
            e.Cancel = True : TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the grid picks the current row, like Enter in TextEdit2. Both copy blocks
    ''' must list the same columns and fields.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrEP
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrEP:
        ' A type mismatch from a null cell skips just that field. Other errors are shown with
        ' their number and end the handler.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' CellClick and CellEnter open the same overlay editors. Both fire when clicking into a new
    ''' cell, so the editor is placed twice, and the two handlers should stay identical.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is set, rows are being filled by code, and showing editors then would
        ' pull focus away.
        If Me.DataLoad Then Exit Sub
        With Me.DataGridView1
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" get no editor on column 5, the unit.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 5 Then Exit Sub
                End If
                ' Columns 1 to 4 each have their own TextEdit overlay. Its position is the cell
                ' rectangle, which is relative to the grid, plus the grid's Left and Top, so it
                ' lands in the grid's parent coordinates, and it takes the current cell's size.
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit16.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit16.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit16.Visible = True
                    TextEdit16.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                ' The unit list offers only the item's main and inner units. Inside the branch, a
                ' new challan starts on mainunitcol and a saved one on qtyunitcol.
                If e.ColumnIndex = 5 Then
                    If SubDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SubDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The text is then set to the cell's own value. For example, a cell that holds
                    ' "Box" shows "Box" whichever branch ran above.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Same logic as DataGridView1_CellClick, so keyboard navigation into a cell opens the same
        ' overlay as a click.
        If Me.DataLoad Then Exit Sub
        With Me.DataGridView1
            If e.RowIndex >= 0 Then
                ' Single-unit rows have no unit choice, so column 5 gets no overlay, and CellLeave
                ' will then find ComboBoxEdit4 hidden and write nothing.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 5 Then Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit16.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit16.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit16.Visible = True
                    TextEdit16.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    If SubDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SubDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the overlay's text back into the cell being left and hides the overlay. Columns
    ''' without an overlay, and cells whose overlay is already hidden, are left unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' A hidden editor means the cell was never opened for editing, so its text must
                ' not overwrite the cell's value.
                If TextEdit18.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text : TextEdit18.Visible = False Else Exit Sub
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text : TextEdit19.Visible = False Else Exit Sub
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit16.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit16.Text : TextEdit16.Visible = False Else Exit Sub
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit20.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text : TextEdit20.Visible = False Else Exit Sub
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit4.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text : ComboBoxEdit4.Visible = False Else Exit Sub
            End If
        End With
    End Sub


End Class
