' Sets up a daily production entry form, loads the production rows saved for a chosen date into a
' grid, and lays floating editors over grid cells when they are clicked. LoadSettings runs on Load
' and again after Refresh rebuilds every control. Pressing Enter or Tab in the date editor calls
' LoadData, which fills DataGridView1 from the DailyPro table for the current year and company.
' The shared flag DGVLoad is true while rows are being added, and CellClick returns early while it
' is set. Menu items forward to toolbar buttons, and the close paths dispose the form and then
' call MemoryManagement.FlushMemory.
Imports System.Configuration
Partial Public Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Called on Load and after Refresh, because InitializeComponent creates new table adapters
    ''' whose connection strings must be set again. Limits the date editor to the range from
    ''' CSFromDate to CSToDate and starts it at CSLastDate.
    ''' </summary>
    Private Sub LoadSettings()
        Text = FText("Daily Production Entry")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAJobCardInfo.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        GridPos = 0
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Closing by the window frame takes the same dispose-and-flush path as ToolStripButton4 and
    ''' the Exit menu item.
    ''' </summary>
    Private Sub DailyPro_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub DailyPro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The menu items call PerformClick on toolbar buttons, so menu and toolbar run the same
    ''' handler.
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

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        With DateEdit1
            ' When the whole date text is selected, the selection is dropped so the next keystroke
            ' edits at the caret instead of replacing the entire date.
            If .SelectionLength = DateEdit1.Text.Length Then .SelectionLength = 0
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                LoadData()
                With DataGridView1
                    ' If nothing is saved for the date, one blank row with serial 1 is added so
                    ' entry can start, and focus goes to the party reference cell of the first
                    ' row.
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("slnocol", 0).Value = 1
                    End If
                    .CurrentCell = .Item("partyrefnocol", 0)
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Disposing a control removes it from Controls, so disposing index 0 repeatedly shrinks the
    ''' collection until the loop ends. The form is then rebuilt from the designer, and the settings
    ''' are applied again.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub LoadData()
        Dim i As Integer
        Dim con As SqlClient.SqlConnection = Nothing
        Try
            Dim DecPlaces As Decimal
            DecPlaces = 0
            i = 0
            ' Rows are cleared first and DGVLoad is raised so that CellClick ignores events fired
            ' while rows are added.
            DataGridView1.Rows.Clear()
            DGVLoad = True
            Dim cmd As SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader
            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            con = New SqlClient.SqlConnection(constr)
            con.Open()
            cmd = New SqlClient.SqlCommand("SELECT * FROM DailyPro WHERE date=@date and year=@year and compid=@compid ORDER BY slno", con)
            ' The date is sent as an MM/dd/yyyy string, and rows are limited to CurAcYear and
            ' MyCompanyID and sorted by slno.
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' With CloseConnection, closing the reader also closes the connection, and the Finally
            ' block still disposes it on error paths.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                Do While dr.Read
                    With DataGridView1
                        .Rows.Add()
                        ' Serial numbers are renumbered from read order, not copied from slno. For
                        ' example, the third row read gets 3. Because the grid starts empty, i is
                        ' also the row index.
                        .Item("slnocol", i).Value = i + 1
                        .Item("partyrefnocol", i).Value = dr.Item("partyrefno")
                        .Item("lotcol", i).Value = dr.Item("lot")
                        .Item("itemcodecol", i).Value = dr.Item("itemcode")
                        .Item("itemnamecol", i).Value = dr.Item("itemname")
                        ' Quantity keeps the item's decplace digits only when the production unit
                        ' is the main unit. Otherwise it shows no decimal places. For example,
                        ' proqty 2.5 with decplace 2 shows 2.50 in the main unit.
                        If dr.Item("prounit") = dr.Item("mainunit") Then
                            .Item("qtycol", i).Value = FormatNumber(dr.Item("proqty"), dr.Item("decplace"))
                        Else
                            .Item("qtycol", i).Value = FormatNumber(dr.Item("proqty"), 0)
                        End If
                        .Item("qtyunitcol", i).Value = dr.Item("prounit")
                        .Item("itemidcol", i).Value = dr.Item("itemid")
                        .Item("mainunitcol", i).Value = dr.Item("mainunit")
                        .Item("innerunitcol", i).Value = dr.Item("innerunit")
                        .Item("unitnoscol", i).Value = dr.Item("unitnos")
                        .Item("unittypecol", i).Value = dr.Item("unittype")
                        .Item("decplacecol", i).Value = dr.Item("decplace")
                        .Item("godidcol", i).Value = dr.Item("godid")
                        .Item("godnamecol", i).Value = dr.Item("godname")
                        .Item("jobcompletecol", i).Value = dr.Item("iscomplete")
                        .Item("jobcardidcol", i).Value = dr.Item("jobcardid")
                        ' Keeps the itemid as loaded, so CellClick can tell whether the row's item
                        ' was changed later.
                        .Item("olditemidcol", i).Value = dr.Item("itemid")
                    End With
                    i += 1
                Loop
            End If
            dr.Close()
        Catch ex As Exception
            ' Rows added before the failure stay in the grid.
            MsgBox(Err.Number & "- " & Err.Description)
        Finally
            If con IsNot Nothing Then con.Dispose()
        End Try
        ' DGVLoad is reset outside the Try so clicks work again even after a load error.
        DGVLoad = False
    End Sub

    ''' <summary>
    ''' Places one floating editor over the clicked cell at its display position offset by the
    ''' grid's Left and Top, then shows and focuses it. Column 1 uses TextEdit1, 2 uses TextEdit2, 5
    ''' uses TextEdit3, 6 uses ComboBoxEdit1 and 7 uses CheckEdit1. Header clicks have RowIndex -1
    ''' and do nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' For a Single unit type the unit column (6) cannot be edited.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 6 Then
                        Exit Sub
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    ComboBoxEdit1.Properties.Items.Clear()
                    ' The unit choices are the current row's main and inner units.
                    ComboBoxEdit1.Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                    ComboBoxEdit1.Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                    ' If the item differs from the loaded one, for example itemid 15 against
                    ' olditemid 12, the main unit is preselected. Otherwise the saved unit is
                    ' shown.
                    If CInt(.Item("itemidcol", e.RowIndex).Value) <> CInt(.Item("olditemidcol", e.RowIndex).Value) Then
                        ComboBoxEdit1.Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit1.Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End If
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' The check box starts from the cell's stored completion value.
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
            End If
        End With
    End Sub
End Class
