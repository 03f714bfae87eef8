' Sets up and drives the entry form for supplier claim submissions. LoadSettings must run before
' the form is used: the Load handler calls it for a new entry, while LoadFromDaybook calls it,
' sets LoadFrom and reloads a stored claim. Supplier lookup centres on TextEdit2, which refills
' PartyMastQueryDataGridView as the user types; committing a row copies the supplier's address, ID
' and price group onto the form and moves focus to the bills grid. Clicks on DataGridView1 cells
' place a separate editor control over the clicked cell. Form fields such as SupplierID, PriceGrp,
' modkey and DataLoad carry state between these handlers.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports easydll32.funclib
Imports easyaccount.easyGen

Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens an existing entry. LoadSettings runs first, then LoadFrom is set so the Load handler
    ''' skips a second LoadSettings, which would reset SupplierID, ClaimID and the reference label
    ''' after DataReload has filled them.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, _
                               ByVal CallFrom As Byte)
        LoadSettings()
        LoadFrom = True
        DataReload(ExEntryRefNo, CallFrom)
    End Sub

    ''' <summary>
    ''' Resets the per-entry state and connects the typed table adapters. The Load handler,
    ''' LoadFromDaybook and the new-entry button all call it, so every fresh entry starts from these
    ''' defaults.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Supplier Claim Submission Entry")
        ' Each adapter is given the same AppSettings connection string that the direct
        ' SqlConnection queries in this file use, so all reads go to one database.
        Me.TAPartyMastQuery.Connection.ConnectionString = _
                                    ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPurBillDetail.Connection.ConnectionString = _
                                    ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAPurBillMain.Connection.ConnectionString = _
                                    ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = _
                                    ConfigurationManager.AppSettings("MyConnectionString")
        ' A zero SupplierID and ClaimID mean that no supplier is chosen and no claim is loaded.
        ' DataLoad False lets DataGridView1_CellClick respond, and modkey 1 selects the
        ' Salespercol branch when the unit editor opens.
        SupplierID = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        ClaimID = 0
        DataLoad = False
        modkey = 1
        ShowItemDescription = False
        ' IsSalesDescFromPurchase also sets ShowPreviousYrBill and ShowItemDescription. The False
        ' assigned just above is therefore only a default, and it is overwritten whenever the
        ' company row exists.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        UseCustSupList = CompSetModule.CheckIfSupCustListTogether()

        ' Shows the proposed claim number. NextOrderNo computes it from the stored claims at this
        ' moment and does not reserve it.
        Label3.Text = NextOrderNo()
        ' All three date editors are limited to the CSFromDate to CSToDate range, formatted with
        ' CSDateFormat, and each starts at CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate

        Me.DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit4.DateTime = CSLastDate

        Me.DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit5.DateTime = CSLastDate

        Me.DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Reads the current company's compmast row and returns its salesdescfrpurchase flag. If no row
    ''' exists, it returns False and leaves ShowPreviousYrBill and ShowItemDescription unchanged.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim bool As Boolean
        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            Dim cmd As SqlCommand = _
                New SqlCommand("SELECT salesdescfrpurchase,showpreyrunpaidrecd, ShowItemDescription" & _
                               " FROM compmast WHERE compid=@compid", cn)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    ' CBool raises an exception on a DBNull value, so these three columns must
                    ' hold values for the company row.
                    bool = CBool(.Item("salesdescfrpurchase"))
                    ShowPreviousYrBill = CBool(.Item("showpreyrunpaidrecd"))
                    ShowItemDescription = CBool(.Item("showitemdescription"))

                End If
            End With
        End Using
        Return bool
    End Function

    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes the warning text blink while
    ''' Timer1 is enabled. The supplier handlers start and stop the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub WarrentySubmit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' When LoadFromDaybook opened the form, the settings and data are already in place, so this
    ''' only hides TextEdit11 and DGVPurBillMain and clears the bills grid's selection. Otherwise it
    ''' prepares a new entry.
    ''' </summary>
    Private Sub WarrentySubmit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom Then
            Me.TextEdit11.Visible = False
            Me.DGVBills.CurrentCell = Nothing
            Me.DGVPurBillMain.Visible = False

        Else
            LoadSettings()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry by rebuilding the form. Disposing a control removes it from its parent's
    ''' Controls collection, so repeatedly disposing Controls(0) empties the collection.
    ''' InitializeComponent then recreates the controls, and LoadSettings restores the defaults.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' The menu items reuse the toolbar buttons' handlers through PerformClick, so each action is
    ''' coded once.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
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
    ''' Returns one more than the highest ClaimRefNo for the current company and year, or 1 when
    ''' none exist. For example, with stored numbers 3, 7 and 12, the descending sort reads 12 first
    ''' and the method returns 13.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim NextNo As Integer = 0
        Dim ConnectionString As String = _
            ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(ConnectionString)
            cn.Open()
            Dim UpdateString As String = "SELECT ClaimRefNo FROM claimsubmitmain WHERE CompID =@compid" & _
                                    " and  year=@year ORDER BY ClaimRefNo DESC"
            Dim cmd As SqlCommand = New SqlCommand(UpdateString, cn)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' When CurAcYear is Nothing, an empty string is passed so the parameter still has a
            ' value.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            With dr
                If .HasRows Then
                    .Read()
                    NextNo = (.Item("ClaimRefNo") + 1)
                Else
                    NextNo = 1
                End If
            End With
        End Using
        Return NextNo
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is collapsed first. Enter or Tab then
        ' moves on to the supplier name.
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then Me.DateEdit1.SelectionLength = 0
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            Me.TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the supplier list and fills it with the company's suppliers for the year. The list is
    ''' unfiltered when the box is blank and filtered by the typed text otherwise. TextChanged runs
    ''' the same query, so the list matches the text both on entry and while typing.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        Me.PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then

            Try
                TAPartyMastQuery.FillByPartyName _
                                (Me.EasyaccountDataSet.PartyMastQuery, _
                                 GeneralSetting.MyCompanyID, _
                                 "Supplier", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else

            Try
                TAPartyMastQuery.FillByPartyNameLike _
            (EasyaccountDataSet.PartyMastQuery, _
             GeneralSetting.MyCompanyID, _
             Me.TextEdit2.Text, _
             "Supplier", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 (type mismatch), such as a DBNull cell assigned to a text property, resumes at
        ' the next statement, so one empty column does not abort the selection. Any other error is
        ' shown in a message box.
        On Error GoTo ErrHand
        ' Up or Down moves focus into the list only when the list has rows, so arrow keys cannot
        ' strand focus in an empty grid.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                Me.PartyMastQueryDataGridView.Focus()
            Else
                Me.TextEdit2.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then

            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Copies the name, the address parts, the party ID and the price group from
                    ' the list's current row into the form.
                    Me.TextEdit2.Text = _
                                    .Item("namecol", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = _
                                    .Item("streetcol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = _
                                    .Item("areacol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = _
                                    .Item("placecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = _
                                    .Item("pincodecol", .CurrentRow.Index).Value
                    Me.SupplierID = _
                                    .Item("partyidcol", .CurrentRow.Index).Value
                    Me.PriceGrp = _
                                    .Item("pricegroupcol", .CurrentRow.Index).Value


                    ' The bills grid needs at least one row before its current cell is set to
                    ' billnocol1 in row 0; without that row, the indexer would fail. DGVBillLoad
                    ' is cleared before the row is added.
                    If Me.DGVBills.RowCount <= 0 Then

                        DGVBillLoad = False
                        DGVBills.Rows.Add()

                    End If
                    Me.DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                    Me.PartyMastQueryDataGridView.Visible = False
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching supplier, the name is cleared and the status warning starts
                ' blinking. A message is shown and focus returns to the name box.
                Me.TextEdit2.Text = ""
                Me.ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Me.Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", _
                MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                Me.TextEdit2.Focus()
            End If
        End If

        Exit Sub
ErrHand:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by TCase's result for that character and the text typed
        ' so far.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        Me.PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then

            Try
                TAPartyMastQuery.FillByPartyName _
                                (Me.EasyaccountDataSet.PartyMastQuery, _
                                 GeneralSetting.MyCompanyID, _
                                 "Supplier", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else

            Try
                TAPartyMastQuery.FillByPartyNameLike _
            (EasyaccountDataSet.PartyMastQuery, _
             GeneralSetting.MyCompanyID, _
             Me.TextEdit2.Text, _
             "Supplier", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Keeps focus in the supplier box while it is blank or the filtered list is empty, so the
        ' user cannot leave it until a supplier can be matched.
        If Me.PartyMastQueryDataGridView.RowCount <= 0 _
            Or Trim(Me.TextEdit2.Text) = "" Then
            e.Cancel = True
            Me.TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Commits the highlighted supplier on Enter or Tab, the same way TextEdit2's handler does.
    ''' Here the party ID passes through CInt before it is stored in SupplierID.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrHand
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With PartyMastQueryDataGridView
                Me.TextEdit2.Text = _
                                .Item("namecol", .CurrentRow.Index).Value
                Me.TextEdit3.Text = _
                                .Item("streetcol", .CurrentRow.Index).Value
                Me.TextEdit4.Text = _
                                .Item("areacol", .CurrentRow.Index).Value
                Me.TextEdit5.Text = _
                                .Item("placecol", .CurrentRow.Index).Value
                Me.TextEdit6.Text = _
                                .Item("pincodecol", .CurrentRow.Index).Value
                Me.SupplierID = _
                              CInt(.Item("partyidcol", .CurrentRow.Index).Value)
                Me.PriceGrp = _
                                .Item("pricegroupcol", .CurrentRow.Index).Value

                If Me.DGVBills.RowCount <= 0 Then

                    DGVBillLoad = False
                    DGVBills.Rows.Add()

                End If
                Me.DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                Me.PartyMastQueryDataGridView.Visible = False
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End With
        End If

        Exit Sub
ErrHand:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Places an editor over the clicked cell of columns 1 to 5 of DataGridView1. Clicks are
    ''' ignored while DataLoad is set, and header clicks have a negative row index.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub
        With Me.DataGridView1
            If Not e.RowIndex < 0 Then
                ' For a row whose unittypecol is "Single", clicks on columns 4 and 7 exit here, so
                ' the unit editor never opens for that row.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso _
                    (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If


                If e.ColumnIndex = 1 Then
                    Me.TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle gives coordinates relative to the grid, so the
                    ' grid's Left and Top are added to place the editor in the parent's
                    ' coordinates. The size comes from the current cell, which after a click is
                    ' the clicked cell.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).X + _
                                          .Left, .GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).Y + _
                                          .Top, .CurrentCell.Size.Width, _
                                          .CurrentCell.Size.Height)
                    Me.TextEdit18.Visible = True
                    Me.TextEdit18.Focus()

                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).X + _
                                          .Left, .GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).Y + _
                                          .Top, .CurrentCell.Size.Width, _
                                          .CurrentCell.Size.Height)
                    Me.TextEdit19.Visible = True
                    Me.TextEdit19.Focus()

                End If
                If e.ColumnIndex = 3 Then
                    Me.TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).X + _
                                          .Left, .GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).Y + _
                                          .Top, .CurrentCell.Size.Width, _
                                          .CurrentCell.Size.Height)
                    Me.TextEdit20.Visible = True
                    Me.TextEdit20.Focus()

                End If
                If e.ColumnIndex = 4 Then
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add _
                                (DataGridView1.Item("mainunitcol", _
                                 DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add _
                                (DataGridView1.Item("innerunitcol", _
                                 DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", _
                                                       DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add _
                                (DataGridView1.Item("mainunitcol", _
                                DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add _
                                (DataGridView1.Item("innerunitcol", _
                                DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", _
                                                       DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    Me.ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).X + _
                                          .Left, .GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).Y + _
                                          .Top, .CurrentCell.Size.Width, _
                                          .CurrentCell.Size.Height)
                    Me.ComboBoxEdit4.Visible = True
                    Me.ComboBoxEdit4.Focus()

                End If
                If e.ColumnIndex = 5 Then
                    ' Column 5 uses ComboBoxEdit18, positioned and sized over the cell in the same
                    ' way as the other editors.
                    Me.ComboBoxEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit18.SetBounds(.GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).X + _
                                          .Left, .GetCellDisplayRectangle _
                                              (e.ColumnIndex, e.RowIndex, False).Y + _
                                          .Top, .CurrentCell.Size.Width, _
                                          .CurrentCell.Size.Height)
                    Me.ComboBoxEdit18.Visible = True
                    Me.ComboBoxEdit18.Focus()
                End If

            End If
        End With

    End Sub

End Class
