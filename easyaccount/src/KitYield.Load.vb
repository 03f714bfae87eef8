' Runs a kit production entry form. LoadSettings resets the form's shared state and points the
' typed table adapters at the configured connection. LoadData finds the kitpromain header that
' matches the chosen date, production type, DC reference, year and company, then fills
' DataGridView1 from that header's kitprosub lines. Grid cells are edited through separate editors
' that are laid over the cell when it is clicked or entered, and whose text is written back when
' the cell is left. The item code and item name editors refill the ItemMasterQuery lookup grid as
' they gain focus or change. While rows are being loaded, the DGVLoad flag stops the editors from
' opening, and KitProID tells a new entry (0) apart from a loaded production.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Puts the form into new-entry state: clears the summary labels and zeroes GridPos, InputDCID,
    ''' KitProID and IsPaid, so the unit editor and LoadData treat the next entry as new. It is
    ''' called from Load and again after ToolStripButton5 rebuilds the controls, because Load does
    ''' not fire a second time.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Kit Production Entry")
        LabelControl8.Text = "-"
        LabelControl9.Text = "-"
        LabelControl10.Text = "-"
        LabelControl11.Text = "-"
        GridPos = 0
        InputDCID = 0
        KitProID = 0
        IsPaid = False
        ' The date picker is limited to the range CSFromDate to CSToDate and opens on CSLastDate.
        ' The limits are given as strings in CSDateFormat, so the editor has to convert them back
        ' to dates.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        ' Each adapter takes the same appSettings key, MyConnectionString, that LoadData uses, so
        ' lookups and loading both reach the same database.
        TAItemMasterQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAEmpMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASubInDCMain.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' The close button, the Exit menu item and form closing all do the same teardown: dispose the
    ''' form, then call MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub KitYield_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' LoadSettings already moves focus to DateEdit1, and Load moves it there once more after the
    ''' settings are applied.
    ''' </summary>
    Private Sub KitYield_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        DateEdit1.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The menu items only call PerformClick on the matching toolbar button, so refresh, print and
    ''' delete from the menu run exactly the toolbar handlers.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub PrintProductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintProductionToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub DeleteProductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteProductionToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub

    ''' <summary>
    ''' If the whole date is selected, the selection is collapsed first, so a typed key does not
    ''' replace the entire date. Enter or Tab then moves focus to ComboBoxEdit4.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Refresh rebuilds the form from scratch: it disposes the components container and every child
    ''' control, recreates the designer controls with InitializeComponent, and then runs
    ''' LoadSettings. The old controls must be gone before InitializeComponent adds the new ones, or
    ''' both sets would sit in Controls together.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        components.Dispose()
        ' Disposing a child control removes it from its parent's Controls, so index 0 is always
        ' the next control still present and the loop stops once the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Loads the production saved for the current key fields. If a header matches, CheckEdit1,
    ''' KitProID and InputDCID are set from it and its lines are loaded ordered by slno. If no
    ''' header matches and a production was showing, the grid is cleared and KitProID goes back to
    ''' 0. If no header matches and KitProID is already 0, the grid is left untouched.
    ''' </summary>
    Private Sub LoadData()
        Dim MySqlConnection As SqlConnection = Nothing
        Try
            Dim sqlCmd As SqlCommand
            Dim sqlCmd1 As SqlCommand
            Dim sqlSdr As SqlDataReader
            Dim sqlSdr1 As SqlDataReader
            Dim MyRow As Integer = 0
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim totalamt As Decimal = 0

            MySqlConnection = New SqlConnection(MyConnectionString)
            MySqlConnection.Open()
            sqlCmd = New SqlCommand("SELECT * FROM kitpromain WHERE date=@date and protype=@protype and dcrefno=@dcrefno and year=@year and compid=@compid", MySqlConnection)
            ' The date is sent as an MM/dd/yyyy string, so only the calendar day is compared and
            ' the time held by DateEdit1 is ignored.
            sqlCmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            sqlCmd.Parameters.AddWithValue("@protype", ComboBoxEdit4.Text)
            sqlCmd.Parameters.AddWithValue("@dcrefno", Trim(TextEdit6.Text))
            sqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            sqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            sqlSdr = sqlCmd.ExecuteReader()
            If sqlSdr.HasRows = True Then
                ' Only the first matching header is read; any further matches are skipped.
                sqlSdr.Read()
                Me.CheckEdit1.Checked = sqlSdr("isdccomplete")
                KitProID = sqlSdr("proid")
                InputDCID = sqlSdr("dcid")
                ' The header reader has to be closed before the lines command runs on the same
                ' connection, because SqlClient allows only one open reader per connection unless
                ' multiple active result sets are enabled.
                sqlSdr.Close()
                sqlCmd1 = New SqlCommand("SELECT * FROM kitprosub WHERE compid=@compid and year=@year and proid=@proid ORDER BY slno", MySqlConnection)
                sqlCmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                sqlCmd1.Parameters.AddWithValue("@year", CurAcYear)
                sqlCmd1.Parameters.AddWithValue("@proid", KitProID)
                ' CloseConnection closes the connection when sqlSdr1 is closed. The Finally block
                ' still disposes the connection, which also covers the paths that end in an
                ' exception.
                sqlSdr1 = sqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                ' The grid is cleared before the header's detail rows, if any, are added.
                DataGridView1.Rows.Clear()
                If sqlSdr1.HasRows = True Then
                    ' While rows are being added, DGVLoad is True, so CellEnter and CellClick,
                    ' which adding rows and setting cells can raise, leave the overlay editors
                    ' hidden.
                    DGVLoad = True
                    While sqlSdr1.Read()
                        With DataGridView1
                            .Rows.Add()
                            ' The grid was just cleared, so MyRow is the index of the row just
                            ' added, and slnocol shows its position counting from 1. For example,
                            ' the third line read gets MyRow 2 and slnocol 3, whatever slno is
                            ' stored.
                            .Item("slnocol", MyRow).Value = MyRow + 1
                            .Item("namecol", MyRow).Value = sqlSdr1("empname")
                            .Item("itemcodecol", MyRow).Value = sqlSdr1("itemcode")
                            .Item("itemnamecol", MyRow).Value = sqlSdr1("itemname")
                            ' A quantity in the main unit keeps decplace decimals, and a quantity
                            ' in the inner unit is shown as a whole number. For example, proqty
                            ' 2.5 with decplace 3 in the main unit shows 2.500, and proqty 24 in
                            ' the inner unit shows 24.
                            If sqlSdr1("prounit") = sqlSdr1("mainunit") Then
                                .Item("qtycol", MyRow).Value = FormatNumber(sqlSdr1("proqty"), sqlSdr1("decplace"))
                            Else
                                .Item("qtycol", MyRow).Value = FormatNumber(sqlSdr1("proqty"), 0)
                            End If
                            .Item("qtyunitcol", MyRow).Value = sqlSdr1("prounit")
                            .Item("itemidcol", MyRow).Value = sqlSdr1("itemid")
                            .Item("mainunitcol", MyRow).Value = sqlSdr1("mainunit")
                            .Item("innerunitcol", MyRow).Value = sqlSdr1("innerunit")
                            .Item("unitnoscol", MyRow).Value = sqlSdr1("unitnos")
                            .Item("unittypecol", MyRow).Value = sqlSdr1("unittype")
                            .Item("decplacecol", MyRow).Value = sqlSdr1("decplace")
                            .Item("employeeidcol", MyRow).Value = sqlSdr1("empid")
                            .Item("godidcol", MyRow).Value = sqlSdr1("godid")
                            .Item("godnamecol", MyRow).Value = sqlSdr1("godname")
                            ' The loaded item id is written to olditemidcol as well as itemidcol,
                            ' so the grid keeps the item as it was loaded next to the current one.
                            .Item("olditemidcol", MyRow).Value = sqlSdr1("itemid")
                            MyRow += 1
                        End With
                    End While
                End If
                sqlSdr1.Close()
                ' DGVLoad is cleared once loading ends, and the Catch block clears it too, so a
                ' failure part way through does not leave the cell editors blocked.
                DGVLoad = False
            ElseIf KitProID > 0 Then
                DataGridView1.Rows.Clear()
                KitProID = 0
            End If
        Catch ex As Exception
            DGVLoad = False
            ' Inside the Catch block, Err holds the caught exception, so its number and
            ' description are the ones shown.
            MsgBox(Err.Number & "- " & Err.Description)
        Finally
            If MySqlConnection IsNot Nothing Then
                MySqlConnection.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the editor for the clicked cell. Nothing opens while rows are loading, and rows whose
    ''' unit type is Single get no editor from column 5 on. Columns 1 to 4 use text editors and
    ''' column 5 uses the unit combo. Each editor is placed over the cell's display rectangle, which
    ''' is in grid coordinates; adding the grid's Left and Top shifts it by the grid's position in
    ''' its container.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DGVLoad = True Then
            Exit Sub
        End If

        With DataGridView1
            If e.RowIndex >= 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 5 Then
                        Exit Sub
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    ' The unit combo always lists the row's main and inner units. For a new entry
                    ' (KitProID 0) it defaults to the main unit; for a loaded production it shows
                    ' the saved qtyunitcol.
                    If KitProID = 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitProID > 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The cell's own value is assigned last, so whatever the cell already shows
                    ' replaces the default chosen just above.
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the same placement as CellClick, so moving into a cell with the keyboard opens the same
    ''' editor. A click that enters a new cell raises both events, and the editor is placed twice in
    ''' the same spot.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 5 Then
                        Exit Sub
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    If KitProID = 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitProID > 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the text of the editor that was open over the cell just left back into that cell,
    ''' then hides the editor. A hidden editor has nothing to commit, such as for Single-unit
    ''' columns from 5 on or cells entered during loading, so the handler returns without writing.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit4.Text
                TextEdit4.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If

            If e.ColumnIndex = 4 Then
                If TextEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                TextEdit3.Visible = False
            End If

            If e.ColumnIndex = 5 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the lookup grid and fills it with kit item codes for the current company and year. An
    ''' empty editor lists all codes; otherwise FillByKitItemCodeLike filters by the typed text. Any
    ''' query error is shown in a message box, and the editor stays open.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ItemMasterQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAItemMasterQuery.FillByKitItemCode(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMasterQuery.FillByKitItemCodeLike(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the lookup grid only when it has rows, and sets GridPos to 1;
    ''' LoadSettings sets it back to 0.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterQueryDataGridView.RowCount > 0 Then
                ItemMasterQueryDataGridView.Focus()
                GridPos = 1
            Else
                TextEdit1.Focus()
            End If
        End If
        ' Enter or Tab with an empty code moves to the item name cell on the same row, which makes
        ' CellLeave write the empty code back. With matches, the code is taken from the lookup's
        ' current row, which is not necessarily an exact match for what was typed. It is copied
        ' into TextEdit1 before the current cell changes, so CellLeave writes the chosen code into
        ' the grid. With no matches, Timer1 and the status label are started, the text is cleared
        ' and focus stays put.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                With DataGridView1
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            Else
                If ItemMasterQueryDataGridView.RowCount > 0 Then
                    With DataGridView1
                        TextEdit1.Text = ItemMasterQueryDataGridView.Item("itemcodecol1", ItemMasterQueryDataGridView.CurrentRow.Index).Value
                        .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                    Exit Sub
                Else
                    ToolStripStatusLabel1.Text = "Please Select ITEM/GROUP CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM/GROUP CODE..!!", MsgBoxStyle.Information, "ITEM/GROUP CODE..?!")
                    TextEdit1.Text = ""
                    TextEdit1.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed through TCase together with the text already entered, and the
    ''' character it returns is the one inserted.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus query on every text change, so the lookup follows each keystroke at the
    ''' cost of one database query per change. Setting the text from the lookup on Enter also
    ''' refills it here.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        ItemMasterQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAItemMasterQuery.FillByKitItemCode(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMasterQuery.FillByKitItemCodeLike(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the lookup with kit item names for the current company and year. If the row has no
    ''' item code yet, all names or those like the typed text are listed. If it has a code, the
    ''' ...CodeName fills are used instead and the row's item code is passed to them. Those fills
    ''' take the code before CurAcYear, unlike the other fills.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ItemMasterQueryDataGridView.Visible = True
        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit2.Text) = "" Then
                    Try
                        TAItemMasterQuery.FillByKitItemName(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMasterQuery.FillByKitItemnameLike(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit2.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit2.Text) = "" Then
                    Try
                        TAItemMasterQuery.FillByKitItemCodeName(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMasterQuery.FillByKitItemCodeNameLike(EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit2.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

End Class
