' Overlays an editor on whichever cell of the entry grid DataGridView1 the user clicks or enters,
' then fills that row from the item master. TextEdit1 and TextEdit2 refill
' EasyaccountDataSet.ItemMaster through TAItemMaster and show DGVItemMaster as a pick list, with
' CSUseItemFilter choosing between the plain and the "Daily Usage" filtered queries. Enter or Tab
' in TextEdit2 copies the highlighted DGVItemMaster row into the current grid row. It then adds
' last purchase price, current stock and unit details, and moves on to the quantity cell. DGVLoad
' silences the cell handlers while it is True, and modkey picks which unit the unit combo starts
' on. The toolbar reset rebuilds every control from scratch.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Picks one of four fills from two facts: whether the current row already has an item code and
    ''' whether the name editor is blank. For example, with the filter off, an empty code and an
    ''' empty name, FillByItemName runs with only company and year, which lists every name. With a
    ''' code and typed text, FillByItemCodeNameLike narrows by both. Each fill catches its own error
    ''' and shows only the message, so the pick list may stay stale after a failure.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' An empty code cell means no item is on this row yet, so the lookup goes by name
                ' alone.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit2.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            ' Argument order differs between families: this unfiltered call passes
                            ' the code before CurAcYear, while the filtered
                            ' FillByFItemCodeItemName passes the year first.
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit2.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                End If
            Else
                ' The filtered branch mirrors the one above, but every call adds "Daily Usage"
                ' twice so the lookup is scoped to this entry screen.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit2.Text, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit2.Text, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Drives the name cell from the keyboard: arrows move into the pick list, and Enter or Tab
    ''' either ends item entry or commits the highlighted item to the row.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            ' Focus moves to the pick list only when it has rows; with none, focus stays in the
            ' name editor so arrows do nothing.
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                DGVIndex = 2
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name on Enter means the user wants to stop adding items, not pick one.
            If Trim(TextEdit2.Text) = "" Then
                ' The finish prompt appears only when the grid has more than one row, so at least
                ' one item row survives removing the blank row being edited.
                If DataGridView1.RowCount > 1 Then
                    Dim ReplyCompl As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ReplyCompl = MsgBoxResult.Yes Then
                        ' The blank row under the editor is dropped. Clearing CurrentCell leaves
                        ' nothing selected before the summary group is shown and focus goes to
                        ' SimpleButton1.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        GroupControl3.Visible = True
                        SimpleButton1.Focus()
                        DGVItemMaster.Visible = False
                        TextEdit2.Visible = False
                        Exit Sub
                    Else
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit2.Focus()
                    Exit Sub
                End If

            ElseIf DGVItemMaster.RowCount > 0 Then
                With DataGridView1
                    .Item("itemcodecol", .CurrentRow.Index).Value = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                    TextEdit2.Text = CType(DGVItemMaster.Item("itemnamecol1", DGVItemMaster.CurrentRow.Index).Value, String)
                    .Item("itemidcol", .CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                    Dim aa As Dictionary(Of Decimal, String)
                    ' The dictionary maps price to its unit. Each pair overwrites the same two
                    ' cells, so the last pair enumerated wins, and an empty dictionary leaves the
                    ' old price and unit untouched.
                    aa = GetLastPurchasePrice(.Item("itemidcol", .CurrentRow.Index).Value, DateEdit1.DateTime)
                    For Each ss As KeyValuePair(Of Decimal, String) In aa
                        .Item("pricecol", .CurrentRow.Index).Value = ss.Key
                        .Item("priceunitcol", .CurrentRow.Index).Value = ss.Value
                    Next

                    '''''''''''''''stock calculation''''''''''''''''
                    If IsSingleStkSystem = False Then
                        ' Stock text comes from GetCurStock up to CSToDate in the multi-stock
                        ' mode, and from GetSingleItemStock by name and code otherwise.
                        LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit2.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(TextEdit2.Text, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    ' The Using block closes the connection even if the query throws. The row must
                    ' match item id, trimmed name and company together; if nothing matches, the
                    ' unit columns keep their previous values.
                    Using cnLocationDetail = New SqlClient.SqlConnection(conStr)
                        cnLocationDetail.Open()
                        Dim sqlLocationDetailQuery As String = "SELECT salesper, mainunit, innerunit, unitnos, unittype, decimal, itemid, purper FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                        Dim cmdLocationDetail As New SqlCommand(sqlLocationDetailQuery, cnLocationDetail)
                        cmdLocationDetail.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmdLocationDetail.Parameters.AddWithValue("@itemname", Trim((TextEdit2.Text)))
                        cmdLocationDetail.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim dr As SqlDataReader = cmdLocationDetail.ExecuteReader()

                        ' Check whether a value is returned.
                        If dr.HasRows Then
                            dr.Read()
                            .Item("mainunitcol", .CurrentRow.Index).Value = dr("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = dr("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = dr("unitnos")
                            .Item("unittypecol", .CurrentRow.Index).Value = dr("unittype")
                            .Item("decplacecol", .CurrentRow.Index).Value = dr("decimal")
                            ' The quantity editor's input mask follows the item's decimal places,
                            ' converted by TextMask.
                            TextEdit3.Properties.Mask.EditMask = TextMask(dr("decimal"))
                            ' Quantity, quantity unit and godown are reset only when the chosen
                            ' item differs from olditemidcol. Re-picking the same item keeps the
                            ' quantity already entered. For a new item, quantity becomes 0 and the
                            ' quantity unit defaults to purper.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtycol", .CurrentRow.Index).Value = 0
                                .Item("qtyunitcol", .CurrentRow.Index).Value = dr("purper")
                                ' A godown already set on the row is kept; only an empty one is
                                ' defaulted to id 0 and a blank name.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If

                        End If
                    End Using
                    ' Setting CurrentCell raises CellEnter, which places that column's overlay
                    ' editor on the new cell, so entry flows straight into quantity.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End With
            Else
                ' No match: the warning goes to the status bar with Timer1 enabled and also to a
                ' message box, and the name is cleared for another try.
                ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM NAME..!!", MsgBoxStyle.Information, "ITEM NAME..?!")
                TextEdit2.Text = ""
                TextEdit2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every typed character is passed through TCase along with the text so far before it reaches
    ''' the editor.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)

    End Sub
    ''' <summary>
    ''' Resets the form by tearing down and rebuilding it rather than clearing fields.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's collection, so Controls(0) keeps
        ' pointing at the next one until the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' InitializeComponent creates fresh table adapters, so their connection strings must be
        ' set again from MyConnectionString before any fill runs.
        Me.InitializeComponent()
        DateEdit1.Enabled = True

        Me.TACostCentMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Daily Items Usage Entry")
        DGVLoad = False
        modkey = 1

        ' The date picker is limited to the CSFromDate to CSToDate range, formatted with
        ' CSDateFormat, and starts on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Disposes the form first, then calls FlushMemory.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        Call FlushMemory()

    End Sub

    ''' <summary>
    ''' Each menu item below forwards to a toolbar button through PerformClick, so the menu and
    ''' toolbar share one code path. Refresh therefore does the full rebuild.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub LoadUsageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadUsageToolStripMenuItem.Click
        DateEdit1.Focus()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ToolStripButton5.PerformClick()
    End Sub

    ''' <summary>
    ''' Refills the item list on every change to the code editor. Blank text lists all codes; any
    ''' text uses the Like variant. With CSUseItemFilter on, both are scoped to "Daily Usage".
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
        Else
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, "Daily Usage", "Daily Usage")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, "Daily Usage", "Daily Usage")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the editor for a clicked cell. CellEnter below repeats this logic for keyboard moves,
    ''' so any change must be made in both.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True the grid is being populated, and editors must not pop up for each
        ' cell touched.
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' On rows whose unit type is "Single", clicks on columns past 5 are ignored.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex > 5 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then

                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' Cell display rectangles are relative to the grid, so adding the grid's Left
                    ' and Top places the editor in the grid's parent. For example, a cell at
                    ' 120,44 in a grid at 10,80 puts the editor at 130,124. The size is taken from
                    ' CurrentCell.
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
                If e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' The unit combo always offers main and inner unit from the current row. With
                    ' modkey 1 it starts on the main unit; with modkey 2 it starts on the stored
                    ' qtyunitcol.
                    If modkey = 1 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The cell's own value is written last, so it replaces whichever default the
                    ' modkey branch chose.
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Same dispatch as CellClick, fired when the current cell changes by keyboard or in code.
    ''' Setting CurrentCell to qtycol after an item pick lands here.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Rows of unit type "Single" skip columns past 5 here too.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex > 5 Then
                    Exit Sub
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
                If e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
                ' The combo's item list is built from CurrentRow rather than e.RowIndex; here the
                ' two coincide because the row being entered is already current.
                If e.ColumnIndex = 4 Then
                    If modkey = 1 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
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
                If e.ColumnIndex = 5 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If
            End If
        End With

    End Sub

End Class
