' Lets the user edit the item rows of DataGridView1 through floating editors laid over its cells,
' and pick items from the DGVSalesBillDetail lookup grid. Entering a cell in columns 1 to 5
' positions and focuses the matching editor, and leaving the cell writes the editor's text back
' and hides it. Focusing or typing in the code or name editor refills the SalesBillDetail table
' with a filter chosen from the typed text and, for names, the row's item code. Enter or Tab in
' the code editor takes a code from the lookup and moves on to the name column. Enter or Tab in
' the name editor takes the picked item, rejects duplicates, shows stock and loads the item's unit
' data from Itemmaster. Both picks set the editor text before moving the current cell, because the
' cell-leave handler is what copies that text into the grid.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.TextEdit
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyGen.MultipleFormat
Imports easyaccount.CurStockFunctions
Imports easyaccount.SingleStock

Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps each editable column to its own overlay editor: columns 1, 2 and 3 use TextEdit18, 19
    ''' and 20, column 4 uses ComboBoxEdit4 and column 5 uses ComboBoxEdit18. Any other column gets
    ''' no editor and is left to the grid.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' While DataLoad is set, entering cells opens no editors. Because CellLeave then finds
        ' every editor hidden, it leaves the cell values untouched.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub

            ' A row whose unit type is "Single" opens no unit editor in column 4, so its unit
            ' cannot be changed here.
            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso ((e.ColumnIndex = 4) Or (e.ColumnIndex = 7)) Then Exit Sub
            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' The cell rectangle is relative to the grid, and adding the grid's Left and Top
                ' shifts it into the grid's container. For example, a cell at 120,40 in a grid at
                ' Left 10 and Top 200 puts the editor at 130,240 with the cell's size, so it
                ' covers the cell when both controls share that container.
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
            If e.ColumnIndex = 3 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            If e.ColumnIndex = 4 Then
                If modkey = 1 Then
                    With Me.ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf modkey = 2 Then
                    With Me.ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then
                ComboBoxEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit18.Visible = True
                ComboBoxEdit18.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes an editor's text into the cell being left and hides the editor. Only one column
    ''' branch can match, so the early exits end the method without skipping other work.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' A hidden editor means no edit was opened for this cell, for example during
                ' DataLoad or for a "Single" unit row. In that case the cell keeps its value
                ' instead of taking stale editor text.
                If TextEdit18.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If

            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit18.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit18.Text
                ComboBoxEdit18.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the lookup as soon as the code editor gets focus, so suggestions appear before any
    ''' typing. The logic matches TextEdit18_TextChanged.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVSalesBillDetail.Visible = True

        ' Text that is blank after trimming loads the list filtered only by customer, company and
        ' account year. Any other text is also passed to the Like variant. A failed fill shows the
        ' error, and the lookup keeps whatever rows it already had.
        If Trim(TextEdit18.Text) = "" Then
            Try
                TASalesBillDetail.FillByItemCode(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        Try
            TASalesBillDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit18.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and repeats the GotFocus fill, so the lookup tracks the code as it
    ''' is typed.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVSalesBillDetail.Visible = True

        If Trim(TextEdit18.Text) = "" Then
            Try
                TASalesBillDetail.FillByItemCode(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        Try
            TASalesBillDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit18.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the name lookup on focus. TextEdit19_TextChanged repeats this choice on each edit.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVSalesBillDetail.Visible = True

        With DataGridView1
            ' Picks one of four fills based on whether the row already has an item code and
            ' whether the name text is blank. For example, code "A1" with text "Sc" calls
            ' FillByItemCodeNameLike with "A1" and "Sc", while a blank code with blank text calls
            ' FillByItemName.
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TASalesBillDetail.FillByItemName(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TASalesBillDetail.FillByItemNameLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TASalesBillDetail.FillByItemCodeName(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TASalesBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles navigation and selection for the item name editor.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown

        ' Up or Down hands focus to the lookup grid only when DGVBills has rows, and records 2 in
        ' ItemMasterGridIDX. The code editor records 1 here instead.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVSalesBillDetail.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        ' Enter or Tab either finishes item entry, when the name is blank, or commits the lookup's
        ' current row to the grid row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' With only one row there is nothing to finish, so focus stays in the editor. With
                ' more rows, answering Yes deletes the blank current row and moves on to
                ' TextEdit8.
                If DataGridView1.RowCount > 1 Then
                    Dim REFINFO As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If REFINFO = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        TextEdit8.Focus()
                        DGVSalesBillDetail.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
                Exit Sub
            End If
            ' Nothing is committed unless both DGVBills and the lookup have rows. Otherwise Enter
            ' or Tab does nothing further.
            If DGVBills.RowCount > 0 Then
                If DGVSalesBillDetail.RowCount > 0 Then
                    ' The item is taken from the lookup's current row, which Up and Down arrow
                    ' navigation may have moved to.
                    Dim PickName As Object = DGVSalesBillDetail.Item("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                    Dim PickCode As Object = DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                    Dim PickID As Object = DGVSalesBillDetail.Item("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                    ' The editor text is set to the picked name before the current cell moves.
                    ' That way CellLeave copies the full picked name into the cell rather than the
                    ' typed fragment.
                    TextEdit19.Text = PickName
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PickCode
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PickName
                    ' Duplicate check runs for every row, the first included. Another row
                    ' that matches the current one in both column 0 and column 1 rejects the pick.
                    ' The check then clears column 1 and keeps focus in the name editor. Example:
                    ' rows 0 and 2 both hold X in column 0 and Y in column 1, so row 2 is
                    ' rejected.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        For I As Integer = 0 To DataGridView1.RowCount - 1
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                                If DataGridView1.Item(0, I).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' The item ID is written only after the duplicate check passes, so a rejected
                    ' pick leaves the row's previous ID in place.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = PickID
                    ' Stock is read by item ID and name when IsSingleStkSystem is False, and by
                    ' the row's name and code otherwise. The result is shown in LabelControl29.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(PickID, TextEdit19.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    ' Moving to the quantity cell fires CellLeave for the name column and hides
                    ' the name editor. The current row stays the same, so the lookups below still
                    ' address the picked row.
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DGVSalesBillDetail.Visible = False
                    ' Reopens the picked item in Itemmaster by ID, code, name and company, using
                    ' parameters rather than concatenated values.
                    Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")

                    Dim MyConnection As New SqlConnection(MyConString)

                    Try
                        MyConnection.Open()


                        With DataGridView1
                            Dim QRY As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"

                            Dim SQLCmd As New SqlCommand(QRY, MyConnection)
                            SQLCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            SQLCmd.Parameters.AddWithValue("@itemcode", CStr(.Item("itemcodecol", .CurrentRow.Index).Value))
                            SQLCmd.Parameters.AddWithValue("@itemname", CStr(.Item("itemnamecol", .CurrentRow.Index).Value))
                            SQLCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Dim SQLDR As SqlDataReader
                            SQLDR = SQLCmd.ExecuteReader()
                            If SQLDR.HasRows() = True Then
                                SQLDR.Read()
                                ' The old and new item IDs differ only when a different item was
                                ' picked than the row held. Only then are the quantity unit,
                                ' godown and the return, delivery and supplier-receive links
                                ' reset, so re-picking the same item keeps them.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = SQLDR.Item("Salesper")
                                    ' A blank godown is normalised to ID 0 with an empty name. An
                                    ' existing godown choice survives the item change.
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If
                                    .Item("isreturncol", .CurrentRow.Index).Value = "False"
                                    .Item("returnIDCol", .CurrentRow.Index).Value = 0
                                    .Item("isdeliverycol", .CurrentRow.Index).Value = "False"
                                    .Item("deliveryIDCol", .CurrentRow.Index).Value = 0
                                    .Item("issupreceivecol", .CurrentRow.Index).Value = "False"
                                    .Item("supreceiveidcol", .CurrentRow.Index).Value = 0
                                End If
                                ' Unit data is refreshed on every successful pick, whether or not
                                ' the item changed.
                                .Item("mainunitcol", .CurrentRow.Index).Value = SQLDR.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = SQLDR.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = SQLDR.Item("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = SQLDR.Item("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = SQLDR.Item("unittype")
                                .Item("Salespercol", .CurrentRow.Index).Value = SQLDR.Item("Salesper")

                                ' The quantity editor's input mask follows the item's decimal
                                ' places, as built by TextMask from the Itemmaster "decimal"
                                ' value.
                                TextEdit20.Properties.Mask.EditMask = TextMask(SQLDR.Item("decimal"))

                            Else
                                ' No matching Itemmaster row means the picked ID, code and name no
                                ' longer agree. Focus returns to the name cell and the unit
                                ' columns are left unset.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    Finally
                        ' Disposing the connection in Finally releases it on every path, including
                        ' the early exit and any exception from the query.
                        If (Not MyConnection Is Nothing) Then
                            MyConnection.Dispose()
                        End If
                    End Try

                    ' This clears any earlier duplicate warning once a valid item has been
                    ' committed.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVSalesBillDetail.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already
    ''' entered.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Runs on every keystroke with the same four-way fill as TextEdit19_GotFocus, so the lookup
    ''' narrows as the name is typed.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVSalesBillDetail.Visible = True
        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TASalesBillDetail.FillByItemName(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TASalesBillDetail.FillByItemNameLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TASalesBillDetail.FillByItemCodeName(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TASalesBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the same TCase character handling to the code editor.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Handles navigation and selection for the item code editor. Unlike the name editor, it only
    ''' moves focus and never writes item data itself.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVSalesBillDetail.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        ' Enter or Tab with a blank code skips straight to the name column, where the name lookup
        ' works without a code.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf DGVBills.RowCount > 0 Then
                If DGVSalesBillDetail.RowCount > 0 Then
                    TextEdit18.Text = DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' An empty lookup means no item matched the typed code, so the text is cleared
                    ' and focus stays in the code editor.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If

            End If
        End If
    End Sub

End Class
