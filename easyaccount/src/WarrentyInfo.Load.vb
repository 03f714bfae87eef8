' Sets up and drives the claim entry form's header: choosing a customer and opening in-place
' editors on the item grid. LoadSettings points the four table adapters at the configured
' connection string, resets the form's shared state, reads company flags and the next claim
' number, and limits three date pickers to the accounting-year range. Opening from the daybook
' goes through LoadFromDaybook, which sets LoadFrom so the Load handler hides the search controls
' instead of running LoadSettings again. Customer entry is a search loop: each edit of TextEdit2
' refills PartyMastQuery, arrow keys move into the results grid, and Return or Tab copies the
' chosen party into the form and moves focus to the first bill row.
Imports System.Configuration
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs LoadSettings before DataReload, so the reload starts from freshly reset fields and a
    ''' new claim number, not from whatever an earlier entry left behind.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()
        ' The Load handler reads this flag, so LoadSettings is not run a second time after
        ' DataReload has filled the form.
        LoadFrom = True

        Me.DataReload(ExEntryRefNo, CallFrom)
    End Sub

    ''' <summary>
    ''' Also called after ToolStripButton1 rebuilds every control, so it has to leave the form in a
    ''' complete new-entry state by itself.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Customer Material Claim Entry")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesBillDetail.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASalesBillMain.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        CustomerID = 0  'used in salesreturn query datagridview
        ItemMasterGridIDX = 0
        PriceGrp = ""
        ClaimID = 0
        DataLoad = False
        ' DataGridView1_CellClick reads this value: 1 preselects Salespercol in the unit combo and
        ' 2 preselects qtyunitcol.
        modkey = 1
        ShowItemDescription = False
        ' IsSalesDescFromPurchase also sets ShowPreviousYrBill and ShowItemDescription from
        ' compmast, so it has to run after the ShowItemDescription = False line or the stored flag
        ' would be overwritten.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        UseCustSupList = CheckIfSupCustListTogether()

        ' NextOrderNo queries the database on each call, so a reset through ToolStripButton1 also
        ' picks up claims saved in the meantime.
        Label3.Text = NextOrderNo() 'Claim No
        ' Each picker accepts only dates from CSFromDate to CSToDate, formatted with CSDateFormat,
        ' and opens on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate
        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Reads three company flags in a single query. If compmast has no row for MyCompanyID, the
    ''' result is the Boolean default False and the other two flags keep their earlier values.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim connect As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(connect)
            con.Open()
            Dim com As New SqlCommand("SELECT salesdescfrpurchase,showpreyrunpaidrecd, ShowItemDescription FROM compmast WHERE compid=@compid", con)
            com.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader. The Using block still
            ' disposes the connection when the block ends.
            Dim reader As SqlDataReader = com.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    .Read()
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                    ShowPreviousYrBill = .Item("showpreyrunpaidrecd")
                    ShowItemDescription = .Item("showitemdescription")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Toggles the status label on each tick so the message blinks. TextEdit2_KeyDown starts the
    ''' timer when no customer is matched and stops it once one is chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not Me.ToolStripStatusLabel1.Visible Then
            Me.ToolStripStatusLabel1.Visible = True
        Else : Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through the same Dispose and FlushMemory steps as the Exit menu item.
    ''' </summary>
    Private Sub WarrentyInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' A normal open sets up a new entry. A daybook open has already loaded its data, so it only
    ''' hides TextEdit11 and DGVSalesBillMain and clears the bill grid's current cell.
    ''' </summary>
    Private Sub WarrentyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not LoadFrom Then
            LoadSettings()
        Else
            TextEdit11.Visible = False
            DGVBills.CurrentCell = Nothing
            DGVSalesBillMain.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Resets the form by rebuilding it. Disposing a control removes it from its parent's Controls
    ''' collection, so index 0 always points at the next remaining control and the loop ends when
    ''' the collection is empty. InitializeComponent then recreates the controls and LoadSettings
    ''' fills them again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Menu items forward to the toolbar buttons, so the delete and find logic lives only in those
    ''' buttons' handlers.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindEntryToolStripMenuItem.Click
        Me.ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Disposes the form directly without raising FormClosing, so the same FlushMemory call is
    ''' repeated here.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Takes the highest ClaimRefNo for this company and year and adds one. With existing claims 5
    ''' and 7, the descending sort reads 7 first and returns 8. With no rows for the year, it
    ''' returns 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer

        NextOrderNo = 0
        Dim connect As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlstring As String
        Dim Command As SqlCommand
        Dim DR As SqlDataReader

        Using connection As New SqlConnection(connect)
            connection.Open()

            sqlstring = "SELECT ClaimRefNo FROM claimmain WHERE CompID =@compid and  year=@year ORDER BY ClaimRefNo DESC"
            Command = New SqlCommand(sqlstring, connection)
            Command.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A CurAcYear of Nothing is sent as an empty string, so the @year parameter always has
            ' a value.
            Command.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            DR = Command.ExecuteReader()
            If DR.HasRows Then
                DR.Read()
                NextOrderNo = DR("ClaimRefNo") + 1
            Else
                NextOrderNo = 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Clears a full-text selection so the next keystroke does not replace the whole date. Return
    ''' or Tab moves on to the customer name.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the party grid and fills it as soon as the name box gets focus. UseCustSupList chooses
    ''' whether the second party type listed with Customer is Supplier or Contractor. An empty box
    ''' loads every matching party and typed text uses the Like query.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Not UseCustSupList Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Error 13 is the VB type-mismatch error, for example a DBNull cell assigned to a Text
    ''' property. Resume Next skips only that one assignment and carries on with the remaining
    ''' fields. Any other error is shown with its number.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo L0
        ' Arrow keys hand focus to the results grid only when it has rows, so the user can pick a
        ' match without leaving the keyboard.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        ' Takes the grid's current row as the selection even when the user never moved into the
        ' grid, which is normally the first match for the typed text.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    ' The bill grid needs at least one row before cell (billnocol1, 0) can become
                    ' current. DGVBillLoad is cleared before the row is added, ahead of any
                    ' row-added handling.
                    If DGVBills.RowCount <= 0 Then
                        DGVBillLoad = False
                        DGVBills.Rows.Add()
                    End If
                    DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no match, the name is cleared, the blinking status message starts and focus
                ' stays here until a customer is found.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
L0:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Runs the same party query as the GotFocus handler on every change, so the grid always
    ''' reflects the current text. Each keystroke costs one database round trip.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Not UseCustSupList Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the name box while the text is blank or matches no party. The check is
    ''' the grid's row count, not a chosen customer, so any text with at least one match passes.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting from the grid itself copies the same fields as the Return or Tab branch in
    ''' TextEdit2_KeyDown. Both places have to change together.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo L0
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                If DGVBills.RowCount <= 0 Then
                    DGVBillLoad = False
                    DGVBills.Rows.Add()
                End If
                DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
L0:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Ignores clicks while DataLoad is set, so filling the grid in code does not pop up editors.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub

        With DataGridView1
            ' Header clicks (row index -1) are ignored. Rows whose unit type is Single skip
            ' columns 4 and 7, so no unit or second-unit editor opens for them.
            If e.RowIndex >= 0 Then
                '---------
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then Exit Sub

                ' Each editable column gets its own control laid over the clicked cell. The cell
                ' rectangle is relative to the grid, so the grid's Left and Top are added to place
                ' the editor in the shared parent's coordinates.
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()

                End If
                '---------

                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If

                '---------
                If e.ColumnIndex = 3 Then

                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                '---------

                If e.ColumnIndex = 4 Then
                    ' The combo's two choices are the main and inner units of the current row.
                    ' modkey picks which stored unit appears first.
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' This assignment replaces the preselected unit with the cell's own value, so
                    ' the combo opens showing what the cell already holds.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If

                '---------

                If e.ColumnIndex = 5 Then
                    ' Column 5 uses a combo whose item list is not rebuilt here, so it keeps
                    ' whatever items it already has.
                    ComboBoxEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit18.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit18.Visible = True
                    ComboBoxEdit18.Focus()
                End If


            End If
        End With

    End Sub

End Class
