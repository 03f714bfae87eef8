' Implements in-place editing for DataGridView1 by floating one editor control over each editable
' cell, plus an item lookup that fills rows from a filtered list. CellEnter positions the editor
' for columns 1 to 8 over the cell, loads it with the cell value and focuses it. CellLeave writes
' the editor's value back and hides it. The two handlers share state only through each editor's
' Visible flag. The item code and item name editors refill DGVItemMaster through
' TASubOrderFinishItem on focus and on every text change. Enter or Tab in the name editor copies
' the chosen lookup row into the grid, rejects duplicates, shows stock and loads unit data from
' Itemmaster.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the overlay editor for the entered cell. It does nothing while DataLoad is True, or
    ''' for the header row, where e.RowIndex is -1. Each column index maps to exactly one editor, so
    ''' at most one block below runs. Every block sets the editor's bounds the same way: the cell's
    ''' grid-relative display rectangle is offset by the grid's Left and Top. For example, a cell at
    ''' X=120, Y=44 in a grid at Left=10, Top=60 puts the editor at 130, 104, sized to the current
    ''' cell.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' When the row's unit type is "Single", column 5 gets no unit editor and keeps its
                ' current value. Column 7 has no such check and always opens its combo.
                If Me.DataGridView1.Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 5 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit15.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    ' Passing False to GetCellDisplayRectangle returns the full cell rectangle
                    ' rather than only its visible part. Width and height come from CurrentCell,
                    ' which is the cell just entered.
                    Me.TextEdit15.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit15.Visible = True
                    TextEdit15.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit18.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit18.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit19.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit19.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    TextEdit20.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit20.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    ' The choice list always holds the row's main and inner units, which
                    ' TextEdit19_KeyDown fills from Itemmaster. When SubInDCID is 0 the preset
                    ' text is the main unit, and when it is positive the preset is qtyunitcol. For
                    ' a negative SubInDCID neither branch runs and the previous list stays in the
                    ' combo.
                    If Me.SubInDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf Me.SubInDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' Sets Text again from column 5 itself, so the cell's current value is what
                    ' shows in the editor, whatever the branch above preset.
                    ComboBoxEdit4.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.ComboBoxEdit4.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    TextEdit16.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit16.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    TextEdit16.Visible = True
                    TextEdit16.Focus()
                End If

                ' Fills column 7's unit combo from the same main and inner unit columns and
                ' applies the same SubInDCID rule as column 5, with ComboBoxEdit9 as the editor.
                If e.ColumnIndex = 7 Then
                    If Me.SubInDCID = 0 Then
                        With ComboBoxEdit9
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf Me.SubInDCID > 0 Then
                        With ComboBoxEdit9
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit9.Text = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.ComboBoxEdit9.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit9.Visible = True
                    ComboBoxEdit9.Focus()
                End If

                If e.ColumnIndex = 8 Then
                    ' Column 8 holds a boolean, so the check editor takes the cell value as
                    ' Checked instead of Text. CellLeave writes Checked back the same way.
                    CheckEdit1.Checked = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.CheckEdit1.SetBounds(Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView1.Left, Me.DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView1.Top, Me.DataGridView1.CurrentCell.Size.Width, Me.DataGridView1.CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the overlay editor for the cell being left. The value is copied only while that
    ''' column's editor is visible, and the editor is then hidden. A second leave for the same cell
    ''' therefore finds the editor hidden and changes nothing. The text editors write strings, the
    ''' unit combos write the chosen text, and column 8 writes a boolean.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit15.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit15.Text
                    TextEdit15.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit18.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit19.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 4 Then
                If TextEdit20.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 5 Then
                If ComboBoxEdit4.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 6 Then
                If TextEdit16.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit16.Text
                    TextEdit16.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 7 Then
                If ComboBoxEdit9.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit9.Text
                    ComboBoxEdit9.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 8 Then
                If CheckEdit1.Visible = True Then
                    Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                    CheckEdit1.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Item code lookup. It shows DGVItemMaster and fills the SubOrderFinishItem table, filtered by
    ''' company, current year, contractor and the current row's order id. Blank or whitespace-only
    ''' text loads every code for that order. Otherwise FillByItemCodeLike also receives the typed
    ''' text. A query error is shown in a message box and the lookup grid stays visible.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        Me.DGVItemMaster.Visible = True
        With DataGridView1
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASubOrderFinishItem.FillByItemCode(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillByItemCodeLike(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub


    ''' <summary>
    ''' Repeats the GotFocus query on every change. This includes the text set by CellEnter before
    ''' focus, so the lookup already matches the cell's code when the editor appears.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        Me.DGVItemMaster.Visible = True
        With DataGridView1
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASubOrderFinishItem.FillByItemCode(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillByItemCodeLike(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the editor's
    ''' current text.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Item name lookup. It works like the code lookup but also passes the current row's item code,
    ''' so names are narrowed to that code. FillByItemNameLike adds the typed text as a further
    ''' filter.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        Me.DGVItemMaster.Visible = True
        With DataGridView1
            If Trim(TextEdit19.Text) = "" Then
                Try
                    Me.TASubOrderFinishItem.FillByItemName(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillByItemNameLike(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value, TextEdit19.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With

    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid when it has rows and sets ItemMasterGridIDX to 3
    ''' first. With no rows, focus stays in the name editor.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 3
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Enter or Tab commits the lookup grid's current row to the item grid. Nothing happens
        ' when the lookup is empty, because there is no row to read.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount <= 0 Then
                Exit Sub
            End If
            ' Copies the chosen name into the editor and the code and name into the row. This
            ' happens before the duplicate scan, which compares the stored values.
            Me.TextEdit19.Text = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value
            Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
            Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value

            ' The duplicate scan runs for every row, the first row included. It runs after the
            ' new code and name are written into the current row, so the new choice is what gets
            ' compared.
            If Me.DataGridView1.CurrentRow.Index >= 0 Then
                ' A row counts as a duplicate only when columns 0, 1 and 2 all equal those of the
                ' current row. For example, with the current row at (A, B, C), a row (A, B, C) is
                ' rejected and a row (A, B, D) passes. The first match stops the scan.
                For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                    ' Item(1, i).RowIndex is always i, so this test skips only the current row.
                    If Not Me.DataGridView1.CurrentRow.Index = Me.DataGridView1.Item(1, i).RowIndex Then
                        If Me.DataGridView1.Item(0, i).Value = Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value Then
                            If Me.DataGridView1.Item(1, i).Value = Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value Then
                                If Me.DataGridView1.Item(2, i).Value = Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value Then
                                    ' The warning is raised four ways at once: status label text,
                                    ' Timer1 enabled, an ErrorProvider mark on the name editor,
                                    ' and a modal message box.
                                    Me.ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Me.Timer1.Enabled = True
                                    Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate, column 1, the item code and name, and the
                                    ' editor are cleared and the handler returns before the item
                                    ' id, stock and units are loaded for this row.
                                    Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.TextEdit19.Text = ""
                                    Me.TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            ' The item id is copied only after the duplicate check passes. A rejected choice
            ' therefore never reaches itemidcol.
            Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value

            ' Chooses the stock figure shown in LabelControl12. Without the single-stock setting,
            ' GetCurStock gets the item id, the name and CSToDate. With it, GetSingleItemStock
            ' gets the row's name and code.
            If GeneralSetting.IsSingleStkSystem = False Then
                Me.LabelControl12.Text = (GetCurStock(Me.DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value, Me.TextEdit19.Text, CSToDate, False))
            Else
                Me.LabelControl12.Text = (GetSingleItemStock(Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value, False))
            End If

            ' Without item descriptions, assigning CurrentCell raises CellLeave for the name cell,
            ' which writes TextEdit19.Text back and hides it. It then raises CellEnter for the
            ' quantity cell, and the description is blanked. With descriptions, the description
            ' panel is aligned with the name editor and its combo gets focus, preloaded with the
            ' row's existing description.
            If Not UsePurItemDesc Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)
                Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = ""
            Else
                Me.GroupControl10.Visible = True
                Me.GroupControl10.Top = Me.TextEdit19.Top
                Me.ComboBoxEdit18.Text = Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value
                Me.ComboBoxEdit18.Focus()
            End If

            Me.DGVItemMaster.Visible = False

            ' Reads the connection string from the application settings under MyConnectionString.
            ' The connection is opened here and disposed in the Finally block below.
            Dim MyConnectionString As String
            MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Dim Dcon As New SqlConnection(MyConnectionString)
            Try
                Dcon.Open()
                With Me.DataGridView1
                    ' The Itemmaster row must match item id, code, name and company all at once.
                    ' Values go in as parameters, not as concatenated text.
                    Dim ssql As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    Dim cmd As New SqlCommand(ssql, Dcon)
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader
                    If dr.HasRows = True Then
                        dr.Read()
                        ' Unit defaults are reset only when the item differs from olditemidcol.
                        ' Quantity and damage units become the item's purper, an empty godidcol
                        ' becomes 0 with a blank name, and the description flag is cleared.
                        ' Re-choosing the same item keeps the row's existing unit choices.
                        If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                            .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper") 'set to defaut unit
                            .Item("damageunitcol", .CurrentRow.Index).Value = dr.Item("purper") 'set to defaut unit
                            If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                .Item("godidcol", .CurrentRow.Index).Value = 0
                                .Item("godnamecol", .CurrentRow.Index).Value = ""
                            End If
                            .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                        End If
                        ' The unit list, unit count, decimal places and unit type are refreshed on
                        ' every successful lookup. The column 5 and 7 combos and the column 5
                        ' "Single" check in CellEnter read these values.
                        .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                        .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                        .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                        .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                        .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")

                        ' Both quantity editors, TextEdit20 and TextEdit16, get an edit mask built
                        ' by TextMask from the item's decimal places.
                        Me.TextEdit20.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                        Me.TextEdit16.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                    Else
                        ' When no Itemmaster row matches, the user is told, the current cell moves
                        ' back to the item name column, and the status warning is cleared. The
                        ' handler exits with the item code, name and id already written to the
                        ' row.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", Me.DataGridView1.CurrentRow.Index)
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If

                End With
            Finally
                ' This runs on every path, including the Exit Sub inside the Try. Disposing the
                ' connection also closes it.
                If Not Dcon Is Nothing Then DirectCast(Dcon, IDisposable).Dispose()
            End Try

            ' After a successful commit the duplicate warning state is cleared and the lookup grid
            ' is hidden.
            Me.Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
            Me.DGVItemMaster.Visible = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Applies the same TCase substitution to characters typed into the name editor.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Refills the name lookup on every change, with the same filters as GotFocus. It also fires
    ''' when the KeyDown handler sets or clears the text. After a duplicate is rejected, the code
    ''' column has been blanked, so the refill runs with an empty item code.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        Me.DGVItemMaster.Visible = True

        With DataGridView1
            If Trim(TextEdit19.Text) = "" Then
                Try
                    Me.TASubOrderFinishItem.FillByItemName(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillByItemNameLike(Me.EasyaccountDataSet1.SubOrderFinishItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, Me.DataGridView1.Item("orderidcol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value, TextEdit19.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub

End Class
