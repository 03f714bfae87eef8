' Runs a supplier claim receive entry screen: it fills the service-income, cash/bank and call-type
' combo boxes from SQL Server, numbers the next entry, limits the date pickers to the company's
' period, and lets the user pick a supplier from a grid that re-queries as they type. LoadSettings
' is the common reset path, called by the Load event, by LoadFromDaybook and by the new-entry
' toolbar button. SupplierID, LedgerID, ReceiveID and ItemMasterGridIDX are form-level state set
' here and by the supplier grid handlers. DataLoad and LoadFrom are flags that let other code hold
' back the grid cell editors and the Load-time reset.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs LoadSettings first so the combos, dates and next number exist, then hands the entry
    ''' number and CallFrom to DataReload; any values DataReload puts on the form therefore replace
    ''' those defaults.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        ' This must be set before the form's Load event runs. Otherwise WarrentyReceive_Load would
        ' call LoadSettings a second time and reset the IDs and number chosen here.
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom)
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers of the current company in the 'Service Income' group
    ''' that have a LedgerMastYear row for the current year and a VTypeStru row for the 'Service'
    ''' voucher on their group or subgroup. Each joined row adds one item, so a ledger that matches
    ''' several VTypeStru or year rows is listed once per match.
    ''' </summary>
    Private Sub LoadServiceLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim MCon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MConn As New SqlConnection(MCon)
            MConn.Open()
            Dim BankStrSql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
                                       "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
                                       "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN " & _
                                       "VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR " & _
                                       "VTypeStru.GroupName = GrpMast.GroupName " & _
                                       "WHERE (GrpMast.GroupName IN ('Service Income')) AND (LedgerMast.Active = 'True') " & _
                                       "AND (LedgerMast.CompID = @CompID" & _
                                       ") AND (VTypeStru.IsSubGroup = 'False') AND (VTypeStru.VoucherName = 'Service') " & _
                                       "AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim MCommand As New SqlCommand(BankStrSql, MConn)
            MCommand.Parameters.AddWithValue("@CompID", CStr(GeneralSetting.MyCompanyID))
            ' A Nothing year becomes an empty string, so the parameter always carries a value when
            ' the command runs.
            MCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim MReader As SqlDataReader
            MReader = MCommand.ExecuteReader

            ' ComboBoxEdit5 is the cash/bank list; LoadSettings calls LoadCashBankLedgers right
            ' after this, which clears and refills it.
            ComboBoxEdit5.Properties.Items.Clear()
            If MReader.HasRows Then
                Do While MReader.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(MReader("ledgername"), MReader("ledgerid")))
                Loop
                ' The first ledger is selected only when rows came back; an empty result leaves
                ' the combo empty and unselected.
                ComboBoxEdit8.SelectedIndex = 0
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit5 with active 'Bank Accounts' and 'Cash on Hand' ledgers of the current
    ''' company, sorted by name. Unlike the service ledgers there is no year filter, so a ledger is
    ''' listed without a LedgerMastYear row.
    ''' </summary>
    Private Sub LoadCashBankLedgers()
        ComboBoxEdit5.Properties.Items.Clear()
        Dim MCon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MConn As New SqlConnection(MCon)
            MConn.Open()
            Dim BankStrSql As String = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast " & _
                                        "INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " & _
                                        "WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR GrpMast.SubGroup IN ('Cash on Hand')) " & _
                                        "AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID" & _
                                        ") ORDER BY LedgerMast.LedgerName"
            Dim MCommand As New SqlCommand(BankStrSql, MConn)
            MCommand.Parameters.AddWithValue("@CompID", CStr(GeneralSetting.MyCompanyID))
            Dim MReader As SqlDataReader
            MReader = MCommand.ExecuteReader

            If MReader.HasRows Then
                Do While MReader.Read
                    ComboBoxEdit5.Properties.Items.Add(New LedList(MReader("ledgername"), MReader("ledgerid")))
                Loop
                ComboBoxEdit5.SelectedIndex = 0
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Builds the call-type list from the distinct servicetype values already saved in
    ''' claimreceive, across every company and year, since the query has no CompID or Year filter.
    ''' </summary>
    Private Sub LoadCallTypes()
        ComboBoxEdit9.Properties.Items.Clear()
        Dim MCon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MConn As New SqlConnection(MCon)
            MConn.Open()
            Dim BankStrSql As String = "SELECT servicetype FROM claimreceive GROUP BY servicetype"
            Dim MCommand As New SqlCommand(BankStrSql, MConn)
            Dim MReader As SqlDataReader
            ' CloseConnection closes the connection when the reader closes; the Using block also
            ' disposes it on exit.
            MReader = MCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MReader
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit9.Properties.Items.Add(MReader("servicetype"))
                    Loop
                End If
                '---- This item is added manually, whether or not it is among the loaded types
                ComboBoxEdit9.Properties.Items.Add("Warrenty Without Charge")
            End With

        End Using
    End Sub

    ''' <summary>
    ''' Puts the form into a fresh new-entry state. It clears the IDs and DataLoad, reloads every
    ''' lookup combo, takes the next reference number and resets the four date pickers.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Supplier Claim Receive Entry")

        ' The table adapters get the configured connection string here, before the supplier lookup
        ' handlers call their Fill methods.
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAClaimSubmitSub.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        SupplierID = 0
        ItemMasterGridIDX = 0
        ReceiveID = 0
        ' With DataLoad False the DataGridView1 cell handlers may open the overlay editors again.
        DataLoad = False

        LoadServiceLedgers()
        LoadCashBankLedgers()
        LoadCallTypes()

        ' The number is worked out when the form is reset, not when the entry is saved.
        Label3.Text = NextOrderNo()

        ' Format returns a string that VB converts back to a date for MinValue and MaxValue, so
        ' these bounds depend on CSDateFormat being readable under the current culture.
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

    ''' <summary>
    ''' Makes the status label blink by flipping its visibility on each tick. The timer is switched
    ''' on when no supplier can be picked and off once one is chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form from inside its own closing event, then calls FlushMemory.
    ''' </summary>
    Private Sub WarrentyReceive_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' When LoadFromDaybook opened the form, LoadSettings has already run and its values must
    ''' survive, so the Load event only hides DGVClaimSubmitSub.
    ''' </summary>
    Private Sub WarrentyReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            DGVClaimSubmitSub.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry by disposing the components container and every control, rebuilding them
    ''' with InitializeComponent, then resetting state with LoadSettings. Because the controls are
    ''' WithEvents fields, assigning the new instances in InitializeComponent rewires the Handles
    ''' clauses to them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so index 0 moves to the next control each
        ' time. A forward index loop would skip every other control.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Menu items forward to the toolbar buttons with PerformClick, so the menu and the toolbar run
    ''' the same handler.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindEntryToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Closes the screen the same way the closing handler does: dispose, then FlushMemory.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest receiverefno stored for the current company and year, read
    ''' from the first row of a descending sort. For example, a highest stored 41 gives 42. With no
    ''' rows for that company and year it returns 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        NextOrderNo = 0
        Dim MCon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MConn As New SqlConnection(MCon)
            MConn.Open()
            Dim BankStrSql As String = "SELECT receiverefno FROM claimreceive WHERE CompID =@CompID" & _
                " and  year=@Year ORDER BY ReceiveRefno DESC"
            Dim MCommand As New SqlCommand(BankStrSql, MConn)
            MCommand.Parameters.AddWithValue("@CompID", CStr(GeneralSetting.MyCompanyID))
            MCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim MReader As SqlDataReader
            MReader = MCommand.ExecuteReader

            If MReader.HasRows Then
                MReader.Read()
                NextOrderNo = MReader("ReceiveRefno") + 1
            Else
                NextOrderNo = 1
            End If
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is dropped so the next keystroke does
        ' not replace the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the supplier grid on entry. Blank text lists every supplier for the company and year;
    ''' otherwise the list is filtered by the typed name. Fill errors are only shown in a message
    ''' box.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Any error jumps to ProcError. A type mismatch (error 13), such as a DBNull cell assigned
        ' to a Text property, resumes at the next statement, so that box keeps its old text and
        ' the remaining fields are still copied.
        On Error GoTo ProcError
        ' The arrow keys hand focus to the grid only when it has rows to move through.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        ' Enter or Tab takes the grid's current row as the supplier. It copies the address into
        ' TextEdit3–6 and keeps SupplierID and LedgerID for later use, then hides the grid and
        ' stops the blinking prompt.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    Me.TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    TextEdit8.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching supplier the text is cleared, so the Validating handler then
                ' keeps focus in the box. The status label starts blinking until a supplier is
                ' picked.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Timer1.Enabled = True
                Dim intResponse As Integer
                intResponse = MsgBox("Please Select SUPPLIER NAME..!!", vbInformation, "SUPPLIER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ProcError:
        If Err.Number = 13 Then Resume Next ' To avoid runtime error "13". Conversion error.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Runs the same query as the GotFocus handler on every text change, so the grid narrows as
    ''' each character is typed.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Or _
                Trim(TextEdit2.Text) = "" Then
            ' A blank or unmatched supplier name keeps focus in the box until a name is entered.
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the grid selects the current row exactly as the TextEdit2 key handler does,
    ''' with the same type-mismatch handling.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ProcError
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                Me.TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit8.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ProcError:
        If Err.Number = 13 Then Resume Next ' To avoid runtime error "13". Conversion error.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Opens an overlay editor over a clicked cell in column 1 (TextEdit18) or column 2
    ''' (TextEdit19); other columns and header clicks do nothing, and nothing opens while DataLoad
    ''' is True. The cell rectangle is relative to the grid, so the grid's Left and Top are added to
    ''' place the editor in the grid's parent. For example, a cell at X=120, Y=40 in a grid at
    ''' Left=10, Top=200 puts the editor at (130, 240), sized like the current cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex > 2 Then Exit Sub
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
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic, so reaching a cell with the keyboard opens the same editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex > 2 Then Exit Sub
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
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the editor's text back into the cell being left and hides the editor. The Visible
    ''' check skips the write when no editor was opened for that cell, for example while DataLoad
    ''' was True.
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
        End With
    End Sub
End Class
