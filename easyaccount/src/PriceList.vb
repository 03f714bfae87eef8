' Edits a company's numbered price list in a grid and stores it in the pricelist table, one
' database row per grid row. Cells are not edited in place: CellClick and CellEnter lay a separate
' editor over the cell, each editor's KeyDown handler writes its value back and moves CurrentCell
' on, and CellLeave commits whatever an editor still holds. The item code and item name editors
' filter a second grid, DGVItemMaster, from the item master, and a pick there copies the item's
' unit data into the row. Entering a list number loads that list, or offers to copy the previous
' list or the whole item master. Save replaces every row of that number in one transaction and
' then rebuilds the form.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

''' <summary>
''' Every query in this form is limited to MyCompanyID. That value, CurAcYear, CSLastDate and the
''' format strings all come from outside this class and must be set before the form loads.
''' </summary>
Public Class PriceList

    ''' <summary>
    ''' True only while the load loops in TextEdit1_KeyDown add rows and fill cells. CellClick and
    ''' CellEnter return early while it is set, so filling a whole list does not open an editor on
    ''' every cell that becomes current.
    ''' </summary>
    Private DGVDataLoad As Boolean = False
    ''' <summary>
    ''' Records which editor moved focus into DGVItemMaster: 1 from the item code editor, 2 from the
    ''' item name editor, 0 before either has. DGVItemMaster_KeyDown reads it to decide what Enter
    ''' applies, and it keeps its last value across form resets.
    ''' </summary>
    Private ItemMasterGridIDX As Byte = 0

    ''' <summary>
    ''' Opens the overlay editor that belongs to the clicked column. Columns 0 to 5 map to
    ''' TextEdit2, TextEdit3, TextEdit4, ComboBoxEdit1, TextEdit5 and ComboBoxEdit2, and the
    ''' editors' KeyDown handlers move through the columns in that same order.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While a list is being loaded, clicks must not open editors over cells that are still
        ' being filled.
        If DGVDataLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            ' A negative row index means the header row was clicked, so there is no cell to edit.
            If e.RowIndex >= 0 Then
                ' Single-unit items have no MRP unit to pick, so clicks on column 5 and any later
                ' column are ignored for them. Column 3 is not blocked here; for single-unit rows
                ' the price editor simply skips past it.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 5 Then Exit Sub
                End If

                ' The editor is loaded with the cell's current value, so opening and closing it
                ' without typing leaves the cell unchanged.
                If e.ColumnIndex = 0 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to place the editor in the grid's parent. This only lines up while
                    ' the editor and the grid share the same parent. The size is taken from
                    ' CurrentCell, not from the clicked cell.
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If

                ' The unit combo offers only this row's main and inner unit. Its list is rebuilt
                ' on every opening because each row can hold a different item.
                If e.ColumnIndex = 3 Then
                    With ComboBoxEdit1
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        ' The main unit is shown first as the default. The next line then replaces
                        ' it with the cell's stored value, so an existing choice wins.
                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                    ' For a row whose unit cell is still empty, this leaves the combo text empty
                    ' rather than the main unit set just above.
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If

                ' Same rebuild as the unit combo, but for the MRP unit. It is reached only for
                ' multiple-unit rows, because of the check at the top.
                If e.ColumnIndex = 5 Then
                    With ComboBoxEdit2
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Same behaviour as CellClick. It lets an editor open when code moves CurrentCell, as the
    ''' KeyDown handlers do after each value, and not only when the user clicks.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVDataLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' As in CellClick, single-unit rows get no editor in column 5 or beyond.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 5 Then Exit Sub
                End If

                If e.ColumnIndex = 0 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If

                ' The unit combo is filled from the current row's main and inner unit, exactly as
                ' in CellClick.
                If e.ColumnIndex = 3 Then
                    With ComboBoxEdit1
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If

                ' The MRP unit combo is filled the same way for rows that reach column 5.
                If e.ColumnIndex = 5 Then
                    With ComboBoxEdit2
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the editor of the cell being left back into that cell and hides it. This catches
    ''' values that were typed but not confirmed with Enter or Tab, for example when the user clicks
    ''' another cell.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 0 Then
                ' A hidden editor was either never opened or has already been committed. In that
                ' case, leaving the cell must not overwrite the cell with stale editor text.
                If TextEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If

            If e.ColumnIndex = 1 Then
                If TextEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                TextEdit3.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit4.Text
                TextEdit4.Visible = False
            End If

            If e.ColumnIndex = 3 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                ' The combo's text is stored, so a unit typed rather than chosen from the list is
                ' also written to the cell.
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                TextEdit5.Visible = False
            End If

            If e.ColumnIndex = 5 Then
                If ComboBoxEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit2.Text
                ComboBoxEdit2.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles two keys at form level before the default dialog handling runs. Tab is neutralised,
    ''' and Escape asks whether to close the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Turning Tab into no key stops the form's own Tab navigation from moving focus. That
            ' leaves Tab to the editors' KeyDown handlers, which treat it exactly like Enter.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' The dialog result is stored as MsgBoxResult. This works because the Yes values of
            ' DialogResult and MsgBoxResult are equal.
            Dim a As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If a = MsgBoxResult.Yes Then
                ' On Yes the form is disposed and memory is flushed. Any unsaved grid edits are
                ' lost without a further prompt.
                Me.Dispose()
                Call MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Draws a 1-based row number in bold in each row header, using the header's default text
    ''' colour.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Using BoldFont As New Font(DataGridView1.Font, FontStyle.Bold)
        ' Half of the header width minus the number's digit count. For example, with a 41-pixel
        ' header, row index 9 draws "10", which has two digits, so the text starts at (41 - 2) / 2
        ' = 19.5.
        Dim fLength As Single = (DataGridView1.RowHeadersWidth - Len(CStr(e.RowIndex + 1))) / 2
        Using TextBrush As New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)
            ' The text is drawn 4 pixels below the top of the row.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), BoldFont, TextBrush, fLength, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Closing the form by any route disposes it and flushes memory, the same as the Exit button
    ''' and the Exit menu item below.
    ''' </summary>
    Private Sub PriceList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns the highest list number below ExPriceListNo for the current company, or 0 if there
    ''' is none. For example, if lists 3, 5 and 8 exist, a call with 7 returns 5 and a call with 3
    ''' returns 0.
    ''' </summary>
    Private Function FindPreviousPriceListNo(ByVal ExPriceListNo As Integer) As Integer
        Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SqlCom As SqlCommand
        Dim SqlRead As SqlDataReader
        Using MyConn As New SqlConnection(MyConStr)
            MyConn.Open()
            SqlCom = New SqlCommand("SELECT TOP 1 pricelistno from pricelist where pricelistno <" & ExPriceListNo & " and compid=" & MyCompanyID & " ORDER BY pricelistno DESC", MyConn)
            ' CloseConnection closes the connection when the reader is closed. The Using block
            ' also disposes the connection when the function returns.
            SqlRead = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
            With SqlRead
                If .HasRows Then
                    .Read()
                    ' Only the first row matters, because TOP 1 together with descending order
                    ' puts the nearest lower number first.
                    FindPreviousPriceListNo = .Item("pricelistno")
                Else
                    FindPreviousPriceListNo = 0
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Keeps focus in the list number box until it holds a value above zero. Val reads leading
    ''' digits only, so "abc" counts as 0 and is rejected, while "12abc" counts as 12 and passes.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Val(TextEdit1.Text) <= 0 Then
            e.Cancel = True
            TextEdit1.Focus()
            Exit Sub
        End If
    End Sub

    '' DATE EDIT - KEY DOWN
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is cleared first, so the key just
        ' pressed does not replace the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter (key code 13) or Tab leaves the date and starts item entry.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' An empty grid gets its first row here, because the next line needs row 0 to
                ' exist.
                If .RowCount <= 0 Then
                    .Rows.Add()
                End If
                ' Setting CurrentCell fires CellEnter, which opens the item code editor on row 0.
                .CurrentCell = .Item("itemcodecol", 0)
            End With
        End If
    End Sub

    '' ITEM CODE - GOT FOCUS
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' Shows the lookup grid and fills the ItemMaster table behind it for the current company
        ' and year. Blank text lists every item code, and any other text lists only the codes that
        ' match it through FillByItemCodeLike. Errors are shown in a message and are not rethrown.
        Me.DGVItemMaster.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit2.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    '' ITEM CODE - TEXT CHANGE
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        ' Repeats the same fill on every keystroke, so the lookup narrows as the code is typed.
        Me.DGVItemMaster.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit2.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    '' ITEM CODE - KEY DOWN
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Up or Down hands focus to the lookup grid, if it has rows, so the user can scroll it.
        ' Marking the source as 1 tells DGVItemMaster_KeyDown to apply the chosen row as an item
        ' code.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                ItemMasterGridIDX = 1
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed, and the row moves straight to the name column, where an
            ' item can be picked by name instead.
            If Trim(TextEdit2.Text) = "" Then
                With DataGridView1
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                End With
                ' Timer1 is switched on whenever a warning is placed in ToolStripStatusLabel1. It
                ' is switched off, and the label hidden, once a valid entry clears the warning.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVItemMaster.RowCount > 0 Then
                    With DataGridView1
                        ' The code is taken from the lookup's current row, not from the typed
                        ' text. This means a partial code such as "A0" becomes the full code of
                        ' whichever match is highlighted.
                        TextEdit2.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                        .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select ITEM CODE..!!", "ITEM CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit2.Text = ""
                    TextEdit2.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text typed so far.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    '' ITEM NAME - GOT FOCUS
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        ' Picks one of four lookup fills for the name editor. The choice depends on whether the
        ' row already has an item code and whether any name text has been typed.
        Me.DGVItemMaster.Visible = True
        With DataGridView1
            ' Without a code on the row, the lookup filters by name alone: all names when the box
            ' is blank, otherwise names matching the typed text.
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit3.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    Try
                        TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit3.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                ' With a code on the row, the lookup is limited to that code: all of its names
                ' when the box is blank, otherwise its names that match the typed text.
                If Trim(TextEdit3.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    Try
                        TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit3.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    '' ITEM NAME - KEY PRESS
    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        ' Applies the same character transformation as the item code editor.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    '' NEW RATE - KEY DOWN
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' A negative or non-numeric price is reset to 0.00 and the cursor stays in this editor.
            If Val(TextEdit4.Text) < 0 OrElse Not IsNumeric(TextEdit4.Text) Then
                TextEdit4.Text = "0.00"
                Exit Sub
            Else
                ' The number is formatted to two decimals, so "12.5" becomes "12.50". That same
                ' text is stored in the price cell.
                TextEdit4.Text = FormatNumber(TextEdit4.Text, 2)
                With DataGridView1
                    .Item("pricecol", .CurrentRow.Index).Value = FormatNumber(TextEdit4.Text, 2)

                    ' Only multiple-unit rows stop at the unit column. Single-unit rows skip it
                    ' and go straight to MRP.
                    If .Item("unitTypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("unitcol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("mrpcol", .CurrentRow.Index)
                    End If
                End With
            End If
        End If
    End Sub


    '' UNIT - KEY DOWN
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Writes the chosen unit into the row and moves on to MRP, whose CellEnter opens
        ' TextEdit5.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("unitcol", .CurrentRow.Index).Value = ComboBoxEdit1.Text
                .CurrentCell = .Item("mrpcol", .CurrentRow.Index)
            End With
        End If
    End Sub

    '' PRICE LIST NO
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Loads the list whose number was entered. If that number has no rows yet, it offers the
        ' previous list, or failing that the whole item master, as a starting point. After any
        ' branch, focus moves to the date.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' The same rule as the Validating handler applies: zero, negative or non-numeric
            ' numbers are refused, and the box is reset to "0".
            If Val(TextEdit1.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PRICE LIST NUMBER..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type PRICE LIST NUMBER..!!", "PRICE LIST NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Text = "0"
                TextEdit1.Focus()
                Exit Sub
            End If

            Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim SqlCom As SqlCommand
            Dim SqlRead As SqlDataReader
            Using MyConn As New SqlConnection(MyConStr)
                MyConn.Open()
                With DataGridView1
                    ' The grid is emptied before the lookup. If the user later declines both
                    ' offers, the new list simply starts empty.
                    DataGridView1.Rows.Clear()
                    Dim Countrows As Integer
                    ' Rows come back in slno order, which is the grid index they were saved from.
                    ' That restores the saved row order.
                    SqlCom = New SqlCommand("SELECT * from pricelist where pricelistno=" & CInt(TextEdit1.Text) & " and compid=" & MyCompanyID & " ORDER BY slno", MyConn)
                    SqlRead = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
                    If SqlRead.HasRows Then
                        Countrows = 0
                        ' The flag stays set for the whole loop, so adding rows and filling cells
                        ' opens no editors.
                        DGVDataLoad = True
                        Do While SqlRead.Read()
                            ' Countrows tracks the index of the row just added. Because the grid
                            ' was cleared first, this equals RowCount - 1.
                            .Rows.Add()
                            ' The date is set from every row, so the date of the last row read
                            ' ends up in the date box. It is formatted with CSDateFormat and
                            ' converted back to a date on assignment.
                            DateEdit1.DateTime = Format(SqlRead("date"), CSDateFormat)
                            .Item("itemidcol", Countrows).Value = SqlRead("itemid")
                            .Item("itemnamecol", Countrows).Value = SqlRead("itemname")
                            .Item("itemcodecol", Countrows).Value = SqlRead("itemcode")
                            .Item("pricecol", Countrows).Value = Format(SqlRead("price"), CSGenDecNos)
                            .Item("unitcol", Countrows).Value = SqlRead("unit")
                            .Item("mainunitcol", Countrows).Value = SqlRead("mainunit")
                            .Item("innerunitcol", Countrows).Value = SqlRead("innerunit")
                            .Item("unittypecol", Countrows).Value = SqlRead("unittype")
                            .Item("unitnoscol", Countrows).Value = SqlRead("unitnos")
                            .Item("decimalcol", Countrows).Value = SqlRead("decimal")
                            ' The raw database price is kept in oldpricecol, next to the formatted
                            ' price shown in pricecol.
                            .Item("oldpricecol", Countrows).Value = SqlRead("price")
                            .Item("MRPcol", Countrows).Value = Format(SqlRead("mrp"), CSGenDecNos)
                            .Item("mrpunitcol", Countrows).Value = SqlRead("mrpunit")
                            ' The raw MRP is kept in oldmrpcol in the same way.
                            .Item("oldmrpcol", Countrows).Value = SqlRead("mrp")
                            Countrows = Countrows + 1
                        Loop
                        DGVDataLoad = False
                        ' Clearing CurrentCell after the load means no cell is selected, so no
                        ' editor pops up until the user moves on.
                        .CurrentCell = Nothing
                    Else
                        ' Closing the reader also closes the connection, because of
                        ' CloseConnection, so it is reopened before the next query.
                        SqlRead.Close()
                        MyConn.Open()
                        ' The list number text is converted to Integer when it is passed in.
                        Dim PrevListNo As Integer = FindPreviousPriceListNo(TextEdit1.Text)
                        If PrevListNo > 0 Then
                            Dim a As MsgBoxResult
                            a = MsgBox("Would You Like to Load PREVIOUS PRICE LIST AS CURRENT..!!", MsgBoxStyle.YesNo, "PREVIOUS PRICE LIST..?!")
                            ' The copied rows still carry the number typed in TextEdit1. Saving
                            ' therefore stores them under the new number and leaves the previous
                            ' list untouched.
                            If a = MsgBoxResult.Yes Then
                                ' The copy reads the nearest earlier list found above, for the
                                ' same company.
                                SqlCom = New SqlCommand("SELECT * from pricelist where pricelistno=" & PrevListNo & " and compid=" & MyCompanyID & " ORDER BY slno", MyConn)
                                SqlRead = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
                                If SqlRead.HasRows Then
                                    Countrows = 0
                                    DGVDataLoad = True
                                    Do While SqlRead.Read()
                                        .Rows.Add()
                                        DateEdit1.DateTime = Format(SqlRead("date"), CSDateFormat)
                                        .Item("itemidcol", Countrows).Value = SqlRead("itemid")
                                        .Item("itemnamecol", Countrows).Value = SqlRead("itemname")
                                        .Item("itemcodecol", Countrows).Value = SqlRead("itemcode")
                                        .Item("pricecol", Countrows).Value = Format(SqlRead("price"), CSGenDecNos)
                                        .Item("unitcol", Countrows).Value = SqlRead("unit")
                                        .Item("mainunitcol", Countrows).Value = SqlRead("mainunit")
                                        .Item("innerunitcol", Countrows).Value = SqlRead("innerunit")
                                        .Item("unittypecol", Countrows).Value = SqlRead("unittype")
                                        .Item("unitnoscol", Countrows).Value = SqlRead("unitnos")
                                        .Item("decimalcol", Countrows).Value = SqlRead("decimal")
                                        .Item("oldpricecol", Countrows).Value = SqlRead("price")
                                        .Item("MRPcol", Countrows).Value = Format(SqlRead("mrp"), CSGenDecNos)
                                        .Item("mrpunitcol", Countrows).Value = SqlRead("mrpunit")
                                        .Item("oldmrpcol", Countrows).Value = SqlRead("mrp")
                                        Countrows = Countrows + 1
                                    Loop
                                    DGVDataLoad = False
                                    .CurrentCell = Nothing
                                End If
                            End If
                        Else
                            ' This branch runs only when there is no lower list number for the
                            ' company at all.
                            Dim a As MsgBoxResult
                            a = MsgBox("Would You Like to Load ALL ITEMS LIST AS CURRENT..!!", MsgBoxStyle.YesNo, "ALL ITEMS LIST..?!")
                            If a = MsgBoxResult.Yes Then
                                ' Every item of the company is offered, in code and then name
                                ' order.
                                SqlCom = New SqlCommand("SELECT * from itemmaster where compid=" & MyCompanyID & " ORDER BY itemcode, itemname", MyConn)
                                SqlRead = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
                                If SqlRead.HasRows Then
                                    Countrows = 0
                                    DGVDataLoad = True
                                    Do While SqlRead.Read()
                                        .Rows.Add()
                                        .Item("itemidcol", Countrows).Value = SqlRead("itemid")
                                        .Item("itemnamecol", Countrows).Value = SqlRead("itemname")
                                        .Item("itemcodecol", Countrows).Value = SqlRead("itemcode")
                                        ' For a list built from the item master, the price starts
                                        ' from the item's sales rate.
                                        .Item("pricecol", Countrows).Value = Format(SqlRead("salesrate"), CSGenDecNos)
                                        .Item("unitcol", Countrows).Value = SqlRead("unit")
                                        .Item("mainunitcol", Countrows).Value = SqlRead("mainunit")
                                        .Item("innerunitcol", Countrows).Value = SqlRead("innerunit")
                                        .Item("unittypecol", Countrows).Value = SqlRead("unittype")
                                        .Item("unitnoscol", Countrows).Value = SqlRead("unitnos")
                                        .Item("decimalcol", Countrows).Value = SqlRead("decimal")
                                        .Item("oldpricecol", Countrows).Value = SqlRead("salesrate")
                                        .Item("MRPcol", Countrows).Value = Format(SqlRead("mrp"), CSGenDecNos)
                                        ' The MRP unit starts as the item's own unit. The date box
                                        ' is not touched in this branch, so it keeps its current
                                        ' value.
                                        .Item("mrpunitcol", Countrows).Value = SqlRead("unit")
                                        .Item("oldmrpcol", Countrows).Value = SqlRead("mrp")
                                        Countrows = Countrows + 1
                                    Loop
                                    DGVDataLoad = False
                                    .CurrentCell = Nothing
                                End If
                            End If
                        End If
                    End If
                End With
            End Using

            ' Focus moves to the date whatever the outcome. From there, Enter carries on to the
            ' first item code.
            DateEdit1.Focus()
        End If
    End Sub

    '' ITEM NAME SELECTION
    Private Sub TextEdit3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.TextChanged
        ' Refilters the name lookup on every keystroke, with the same four-way choice as the
        ' GotFocus handler.
        Me.DGVItemMaster.Visible = True
        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit3.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    Try
                        TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit3.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit3.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    Try
                        TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit3.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup, marking the name editor as the source (2). Enter or
    ''' Tab either finishes entry or applies the highlighted lookup row.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit3.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' A blank name on Enter is read as a request to finish entering items.
            If Trim(TextEdit3.Text) = "" Then
                ' Finishing is only offered once the grid holds more than one row, so a list can
                ' never be reduced to nothing this way.
                If DataGridView1.RowCount > 1 Then
                    Dim a As MsgBoxResult
                    a = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If a = MsgBoxResult.Yes Then
                        ' The current row, which still has no item, is removed before the save
                        ' prompt in GroupControl2 is shown.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        Me.DGVItemMaster.Visible = False
                        GroupControl2.Visible = True
                        SimpleButton1.Focus()
                        Exit Sub
                    Else
                        TextEdit3.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit3.Focus()
                    Exit Sub
                End If
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' The picked code and name go into the row first, so that the duplicate scan
                    ' below can compare them.
                    TextEdit3.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    ' The row's previous code and name are kept so they can be put back if the
                    ' pick turns out to be a duplicate.
                    Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                    Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    Dim Conn As String
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        Dim i As Integer
                        ' Every other row is compared on columns 0 and 1. A duplicate needs both
                        ' to match: if row 0 holds code A001 with name Soap and row 2 picks the
                        ' same pair, the pick is reverted. The same code with a different name is
                        ' accepted.
                        For i = 0 To DataGridView1.RowCount - 1
                            ' The RowIndex of cell (1, i) is simply i, so this skips the row being
                            ' edited.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        DxErrorProvider1.SetError(TextEdit3, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                        TextEdit3.Text = ""
                                        TextEdit3.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' The item id is taken from the lookup only after the duplicate check has
                    ' passed, so a rejected pick never changes it.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    ' Moving to the price column opens the price editor through CellEnter. This
                    ' happens before the unit data below is read.
                    DataGridView1.CurrentCell = DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index)

                    Me.DGVItemMaster.Visible = False

                    Conn = ConfigurationManager.AppSettings("MyConnectionString")
                    Using Myconn As New SqlConnection(Conn)
                        Myconn.Open()
                        Dim SqlStr As String
                        Dim SqlCom As SqlCommand
                        Dim SqlRead As SqlDataReader
                        With DataGridView1
                            ' The item is read back from the item master by id, code and name
                            ' together. The company id is added to the SQL text.
                            SqlStr = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                            SqlCom = New SqlCommand(SqlStr, Myconn)
                            SqlCom.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            SqlCom.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                            SqlCom.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                            SqlRead = SqlCom.ExecuteReader
                            If SqlRead.HasRows Then
                                SqlRead.Read()
                                .Item("mainunitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = SqlRead("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = SqlRead("unitnos")
                                .Item("decimalcol", .CurrentRow.Index).Value = SqlRead("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = SqlRead("unittype")
                                ' Single-unit items use their one unit for both price and MRP.
                                ' Multiple-unit items start from the main unit, which the unit
                                ' combos can later change.
                                If SqlRead("unittype") = "Single" Then
                                    .Item("unitcol", .CurrentRow.Index).Value = SqlRead("unit")
                                    .Item("mrpunitcol", .CurrentRow.Index).Value = SqlRead("unit")
                                Else
                                    .Item("unitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                                    .Item("mrpunitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                                End If
                            Else
                                ' No item master row matched all three values. The row keeps the
                                ' picked code, name and id, but gets no unit data, and focus goes
                                ' back to the name column.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Me.DGVItemMaster.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select ITEM NAME..!!", "ITEM NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit3.Text = ""
                    TextEdit3.Focus()
                End If
            End If
        End If
    End Sub


    '' SAVE NO
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Choosing No at the save prompt hides it and returns to the date, so editing can
        ' continue.
        DateEdit1.Focus()
        GroupControl2.Visible = False
    End Sub

    '' SAVE YES
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Choosing Yes runs the same save as the toolbar Save button.
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Any runtime error from here on jumps to L0, which rolls back and reports the error.
        On Error GoTo L0
        ' The delete needs the RDelete right for this form. Without it, nothing is opened or
        ' changed.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim SqlTa As SqlTransaction
        Dim SqlCon As SqlCommand
        Dim MyConStr As String

        Dim a As MsgBoxResult
        a = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If a = MsgBoxResult.No Then Exit Sub

        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConn As New SqlConnection(MyConStr)
        MyConn.Open()
        SqlCon = New SqlCommand()
        SqlCon.Connection = MyConn

        SqlTa = MyConn.BeginTransaction
        SqlCon.Transaction = SqlTa

        ' Removes every row of the typed list number for the current company. The grid contents
        ' play no part in this.
        SqlCon.CommandText = "DELETE FROM pricelist WHERE pricelistno=" & CInt(TextEdit1.Text) & " and compid=" & MyCompanyID
        SqlCon.ExecuteNonQuery()

        SqlTa.Commit()

        SqlTa = Nothing
        SqlCon = Nothing
        MyConn.Close()
        MyConn.Dispose()
        ' After a successful delete, the form is rebuilt through the New button, which also picks
        ' up the next free list number.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' SqlTa is still Nothing if the failure came before BeginTransaction, and in that case no
        ' rollback is tried.
        If SqlTa IsNot Nothing Then SqlTa.Rollback()
        If MyConn IsNot Nothing Then MyConn.Close()
        MsgBox("" & Err.Number & " - " & Err.Description, , Nothing)
    End Sub

    ''' <summary>
    ''' Points the item master adapter at the configured connection string. It then defaults the
    ''' date to CSLastDate and proposes the next list number.
    ''' </summary>
    Private Sub PriceList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.DateTime = CSLastDate
        TextEdit1.Text = GetNextPriceListNumber()
    End Sub

    ''' <summary>
    ''' Returns one more than the company's highest list number, or 1 if the company has none. For
    ''' example, a highest number of 7 gives 8.
    ''' </summary>
    Private Function GetNextPriceListNumber() As Integer
        Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SqlCom As SqlCommand
        Dim SqlRead As SqlDataReader
        Using MyConn As New SqlConnection(MyConStr)
            MyConn.Open()
            SqlCom = New SqlCommand("SELECT TOP 1 pricelistno FROM pricelist where compid=" & MyCompanyID & "  ORDER BY pricelistno DESC", MyConn)
            SqlRead = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
            With SqlRead
                If .HasRows Then
                    .Read()
                    GetNextPriceListNumber = .Item("pricelistno") + 1
                Else
                    GetNextPriceListNumber = 1
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Resets the form by disposing its components and every control, then building the controls
    ''' again with InitializeComponent. This discards the grid and all editor state. The class
    ''' fields are not part of this rebuild.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so the count drops
        ' each time and the loop ends.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        ' The rebuilt adapter needs the connection string again, and the date and next number are
        ' set as in PriceList_Load.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.DateTime = CSLastDate
        TextEdit1.Text = GetNextPriceListNumber()
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Each menu item here only clicks the matching toolbar button, so the rights checks and logic
    ''' are kept in one place.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Exporting needs the RExcel right for this form.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    '' EXCEL EXPORTS
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        ' Copies the grid into a new visible Excel workbook. The output has a merged company title
        ' in row 1, a list title in row 3, bold coloured headers in row 5 and data from row 6.
        ' Only the first ColumnCount - 7 grid columns are exported.
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim XlRange As Microsoft.Office.Interop.Excel.Range
        ' Excel is started through Office interop, so it must be installed on the machine running
        ' the form.
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = True
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = xlWorkBook.ActiveSheet()

        '' HEADER
        Dim h As Integer = 1
        ' The title is merged across as many columns as are exported. For example, a 13-column
        ' grid gives 6 exported columns.
        With xlWorkSheet.Range("A" & h, "A" & h).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        h = h + 2

        With xlWorkSheet.Range("A" & h, "A" & h).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "PRICE LIST NO : " & TextEdit1.Text & " ITEM PRICE DETAILS..."
        End With
        h = h + 2

        With xlWorkSheet.Range("A" & h, "A" & h).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        '' HEADER TEXTING
        For j = 0 To DGV.ColumnCount - 8
            ' j runs up to ColumnCount - 8, which writes exactly the first ColumnCount - 7 headers
            ' and matches the width of the merged title.
            xlWorkSheet.Cells(h, j + 1).value = DGV.Columns(j).HeaderText
        Next
        h = h + 1

        '' FOR ROW COL FILL DATA
        With DGV
            ' Grid row i goes to sheet row i + 6. A value of Nothing is trimmed to an empty
            ' string.
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 8
                    xlWorkSheet.Cells(i + h, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        ' The For loops leave i equal to RowCount. With 10 rows and data starting on row 6, this
        ' range is A5:D15.
        XlRange = xlWorkSheet.Range("A" & h - 1, "D" & h - 1).Resize(i + 1)
        XlRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        ' Column C, which holds the third exported column (grid column 2), is shown with two
        ' decimals from the header row downward.
        XlRange = xlWorkSheet.Range("C" & h - 1, "C" & h - 1).Resize(i + 2)
        XlRange.NumberFormat = "0.00"

        ' The columns are autofitted over ColumnCount - 1 columns, which is wider than the
        ' exported block.
        XlRange = xlWorkSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        XlRange.EntireColumn.AutoFit()

        ' UserControl hands the workbook to the user, so Excel stays open, minimised, after these
        ' references are released.
        xlApp.UserControl = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized

        XlRange = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo L0
        With DataGridView1
            ' The current row is deleted only when more than one row exists, so the grid always
            ' keeps at least one row. Errors are shown, not thrown.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                End If
            End If
        End With
        Exit Sub
L0:
        MsgBox("" & Err.Number & " - " & Err.Description, , Nothing)
    End Sub

    ''' <summary>
    ''' Enter or Tab in the lookup applies its current row; other keys, such as the arrows, move
    ''' within it. Moving CurrentCell afterwards opens the next editor through CellEnter, which takes
    ''' focus out of the lookup.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        ' Only Enter or Tab commit a pick. Any other key leaves the lookup to its normal handling.
        If Not (e.KeyCode = 13 Or e.KeyCode = Keys.Tab) Then Exit Sub
        ' Source 1 came from the item code editor. It copies the highlighted code into that editor
        ' and moves to the name column, exactly as Enter in TextEdit2 does.
        If ItemMasterGridIDX = 1 Then
            With DataGridView1
                TextEdit2.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If

        ' Source 2 came from the item name editor. It repeats the Enter path of TextEdit3_KeyDown:
        ' the duplicate check on code and name, the item id, the move to the price column and the
        ' unit lookup.
        If ItemMasterGridIDX = 2 Then
            TextEdit3.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
            Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
            Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
            Dim Conn As String
            If DataGridView1.CurrentRow.Index >= 0 Then
                Dim i As Integer
                For i = 0 To DataGridView1.RowCount - 1
                    ' As in TextEdit3_KeyDown, only rows other than the one being edited are
                    ' compared.
                    If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                        If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                            If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                DxErrorProvider1.SetError(TextEdit3, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                TextEdit3.Text = ""
                                TextEdit3.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If

            DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
            DataGridView1.CurrentCell = DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index)

            Me.DGVItemMaster.Visible = False

            Conn = ConfigurationManager.AppSettings("MyConnectionString")
            Using Myconn As New SqlConnection(Conn)
                Myconn.Open()
                Dim SqlStr As String
                Dim SqlCom As SqlCommand
                Dim SqlRead As SqlDataReader
                With DataGridView1
                    ' The unit data is read back by item id, code and name, as in the name
                    ' editor's Enter path.
                    SqlStr = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                    SqlCom = New SqlCommand(SqlStr, Myconn)
                    SqlCom.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                    SqlCom.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                    SqlCom.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                    SqlRead = SqlCom.ExecuteReader
                    If SqlRead.HasRows Then
                        SqlRead.Read()
                        .Item("mainunitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                        .Item("innerunitcol", .CurrentRow.Index).Value = SqlRead("innerunit")
                        .Item("unitnoscol", .CurrentRow.Index).Value = SqlRead("unitnos")
                        .Item("decimalcol", .CurrentRow.Index).Value = SqlRead("decimal")
                        .Item("unittypecol", .CurrentRow.Index).Value = SqlRead("unittype")
                        ' Single-unit items use their unit for both unit columns, and
                        ' multiple-unit items start with the main unit.
                        If SqlRead("unittype") = "Single" Then
                            .Item("unitcol", .CurrentRow.Index).Value = SqlRead("unit")
                            .Item("mrpunitcol", .CurrentRow.Index).Value = SqlRead("unit")
                        Else
                            .Item("unitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                            .Item("mrpunitcol", .CurrentRow.Index).Value = SqlRead("mainunit")
                        End If
                    Else
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                End With
            End Using

            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
            Me.DGVItemMaster.Visible = False
        End If
    End Sub

    '' MRP - EDIT
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' Same rule as the price editor: a negative or non-numeric MRP becomes 0.00 and the cursor stays.
            If Val(TextEdit5.Text) < 0 OrElse Not IsNumeric(TextEdit5.Text) Then
                TextEdit5.Text = "0.00"
                Exit Sub
            Else
                ' The MRP is formatted to two decimals, for example "40" becomes "40.00", and
                ' stored in the MRP column.
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                With DataGridView1
                    .Item("mrpcol", .CurrentRow.Index).Value = FormatNumber(TextEdit5.Text, 2)

                    ' A multiple-unit row goes on to the MRP unit combo before the row is
                    ' finished.
                    If .Item("unitTypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("mrpunitcol", .CurrentRow.Index)
                        Exit Sub
                    Else
                        ' Finishing the last row adds a new blank row. For example, with 5 rows,
                        ' finishing row index 4 adds row 5 and moves to its item code.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                        End If
                        ' Entering the next row's code column opens TextEdit2 through CellEnter,
                        ' so entry can continue without the mouse.
                        .CurrentCell = .Item("ItemCodecol", .CurrentRow.Index + 1)
                    End If
                End With
            End If
        End If
    End Sub

    '' MRP UNIT - KEY DOWN
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The combo text is stored, so a typed MRP unit is kept even if it is not in the
                ' list.
                .Item("mrpunitcol", .CurrentRow.Index).Value = ComboBoxEdit2.Text
                ' As with the MRP editor, finishing the last row adds a blank row and moves to its
                ' item code.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("ItemCodecol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged

    End Sub

    ''' <summary>
    ''' Saves the grid as the list numbered in TextEdit1. It deletes the stored rows for that number
    ''' and inserts the current ones inside one transaction, so a failure anywhere leaves the old
    ''' list in place.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        On Error GoTo L0
        Dim SqlTa As SqlTransaction
        Dim SqlCon As SqlCommand
        Dim MyConStr As String

        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConn As New SqlConnection(MyConStr)
        MyConn.Open()
        SqlCon = New SqlCommand()
        SqlCon.Connection = MyConn

        ' The transaction is opened before the rights check. A refused save therefore rolls back
        ' an empty transaction and closes the connection.
        SqlTa = MyConn.BeginTransaction
        SqlCon.Transaction = SqlTa

        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            SqlTa.Rollback()
            MyConn.Close()
            Exit Sub
        End If

        '' TO DELETE
        If DataGridView1.RowCount > 0 Then
            ' The old rows of this list number are removed first, so the insert below replaces the
            ' list rather than adding to it. An empty grid deletes nothing and inserts nothing.
            SqlCon.CommandText = "DELETE FROM pricelist WHERE pricelistno=" & CInt(TextEdit1.Text) & " and compid=" & MyCompanyID
            SqlCon.ExecuteNonQuery()
        End If

        '' NEW INSERT
        With DataGridView1
            For i = 0 To .RowCount - 1
                ' Only rows with a price or MRP above zero are stored. A trailing blank row holds
                ' Nothing in both cells, compares as 0 and is skipped.
                If .Item("pricecol", i).Value > 0 Or .Item("mrpcol", i).Value > 0 Then
                    SqlCon.CommandText = "INSERT INTO [dbo].[pricelist]([itemcode], " _
                      & "[itemname], " _
                      & "[price], " _
                      & "[unit], " _
                      & "[mainunit], " _
                      & "[innerunit], " _
                      & "[unitnos], " _
                      & "[unittype], " _
                      & "[decimal], " _
                      & "[compid], " _
                      & "[itemid], " _
                      & "[date], " _
                      & "[pricelistno], " _
                      & "[slno], " _
                      & "[mrp], [mrpunit])" _
                      & "VALUES (@itemcode, @itemname, @price, @unit, @mainunit, @innerunit, @unitnos, @unittype, @decimal, " _
                      & "@compid, @itemid, @date, @pricelistno, @slno, @mrp, @mrpunit);"
                    ' One command object is reused for every row, so its parameters are cleared
                    ' before each row's values are added.
                    SqlCon.Parameters.Clear()
                    SqlCon.Parameters.AddWithValue("@itemcode", CStr(.Item("itemcodecol", i).Value))
                    SqlCon.Parameters.AddWithValue("@itemname", CStr(.Item("itemnamecol", i).Value))
                    SqlCon.Parameters.AddWithValue("@price", CDec(.Item("pricecol", i).Value))
                    SqlCon.Parameters.AddWithValue("@unit", CStr(.Item("unitcol", i).Value))
                    SqlCon.Parameters.AddWithValue("@mainunit", CStr(.Item("mainunitcol", i).Value))
                    SqlCon.Parameters.AddWithValue("@innerunit", CStr(.Item("innerunitcol", i).Value))
                    SqlCon.Parameters.AddWithValue("@unitnos", CInt(.Item("unitnoscol", i).Value))
                    SqlCon.Parameters.AddWithValue("@unittype", CStr(.Item("unittypecol", i).Value))
                    SqlCon.Parameters.AddWithValue("@decimal", CInt(.Item("decimalcol", i).Value))
                    SqlCon.Parameters.AddWithValue("@compid", MyCompanyID)
                    SqlCon.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol", i).Value))
                    ' Every row gets the date from the date box, with the time part dropped.
                    SqlCon.Parameters.AddWithValue("@date", DateEdit1.DateTime.Date)
                    SqlCon.Parameters.AddWithValue("@pricelistno", CInt(TextEdit1.Text))
                    ' slno is the grid index, so skipped rows leave gaps. For example, if row 1
                    ' has no prices, the rows saved are slno 0 and 2. Loading still restores the
                    ' order because it sorts by slno.
                    SqlCon.Parameters.AddWithValue("@slno", i)
                    SqlCon.Parameters.AddWithValue("@mrp", CDec(.Item("mrpcol", i).Value))
                    ' Appending an empty string turns a missing MRP unit into an empty string
                    ' instead of Nothing.
                    SqlCon.Parameters.AddWithValue("@mrpunit", .Item("mrpunitcol", i).Value & "")

                    SqlCon.ExecuteNonQuery()
                End If
            Next
        End With

        SqlTa.Commit()
        MsgBox("SAVED..!", , "SAVED..!!")

        SqlTa = Nothing
        SqlCon = Nothing
        MyConn.Close()
        MyConn.Dispose()

        ' After a successful save, the form is rebuilt with the next free list number, ready for a
        ' new list.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' On any error, the delete and all inserts are rolled back if the transaction was opened.
        ' The connection is closed and the error number and description are shown.
        If SqlTa IsNot Nothing Then SqlTa.Rollback()
        If MyConn IsNot Nothing Then MyConn.Close()
        MsgBox("" & Err.Number & " - " & Err.Description, , Nothing)
    End Sub
End Class
