' Provides in-place editing for the item lines of the warranty grid. Entering a cell in columns 1
' to 5 lays a floating editor over it, and leaving the cell copies the editor's text back and
' hides the editor. The code and name editors refill a purchase-bill-detail lookup grid on focus
' and on every text change, filtered by company, accounting year and supplier. Return or Tab in
' those editors takes the lookup's current row. A name pick is checked for duplicates, shows
' stock, loads unit data from Itemmaster and moves on to quantity. ItemMasterGridIDX is set to 1
' or 2 by whichever editor sends focus into the lookup grid.
Imports easyaccount.CompSetModule
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

#Region "DataGridView1_CellEnter"

    ''' <summary>
    ''' Does nothing while DataLoad is set, so editors do not pop up while the grid is being filled
    ''' in code. Each branch below lays one editor control over the entered cell, fills it from the
    ''' cell and focuses it. CellLeave is the matching half that writes the editor's text back.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then
            Exit Sub
        End If

        With DataGridView1
            ' A negative row index means the header row, which gets no editor.
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" get no editor in columns 4 and 7, so the cell
                ' keeps its value.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left
                    ' and Top gives a position in the grid's parent; the editor covers the cell
                    ' when it shares that parent. Focusing it raises TextEdit18_GotFocus, which
                    ' refills the lookup grid.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' Same placement as the code editor. Focusing TextEdit19 refills the lookup by
                    ' name only, or by code and name when the row already has an item code.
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

                '------ UNITS
                If e.ColumnIndex = 4 Then

                    ' The unit list offers only the current row's main and inner unit. modkey
                    ' picks which stored unit is shown first, and the text is then set from the
                    ' cell itself.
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
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()

                End If

                If e.ColumnIndex = 5 Then
                    ' Column 5 uses a combo editor that is filled only from the cell's present
                    ' value; its item list is not changed here.
                    ComboBoxEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                    ComboBoxEdit18.Visible = True
                    ComboBoxEdit18.Focus()
                End If
            End If
        End With

    End Sub

#End Region

#Region "DataGridView1_CellLeave"

    ''' <summary>
    ''' Copies each editor's text back into the cell being left and then hides the editor. The
    ''' Visible test means only an editor that CellEnter actually opened is read, so a cell that was
    ''' skipped, such as a Single-unit column, keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            '###########################
            '#### PART NO'S
            '###########################
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If

            '###########################
            '#### ITEM NAME
            '###########################
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If

            '###########################
            '#### QUANTITY
            '###########################
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If
            End If

            '###########################
            '#### UNITS
            '###########################
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If
            End If

            '###########################
            '# RATE
            '###########################
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit18.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit18.Text
                    ComboBoxEdit18.Visible = False
                End If
            End If

        End With
    End Sub

#End Region

    ''' <summary>
    ''' Shows the lookup grid and refills its PurBillDetail table for the current company,
    ''' accounting year and supplier. Blank or all-space text loads every item code; otherwise the
    ''' Like query gets the untrimmed text, so "   " loads all codes while " AB" is passed with its
    ''' leading space. Query failures appear in a message box rather than stopping the edit.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVPurBillDetail.Visible = True

        If Trim(TextEdit18.Text) = "" Then
            Try
                TAPurBillDetail.FillByItemCode(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPurBillDetail.FillByItemCodeLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus filtering on every text change, so the lookup narrows as the user
    ''' types. Setting the text in CellEnter also runs this.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVPurBillDetail.Visible = True


        If Trim(TextEdit18.Text) = "" Then
            Try
                TAPurBillDetail.FillByItemCode(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPurBillDetail.FillByItemCodeLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Chooses among four queries. With no item code on the current row it filters by name only;
    ''' otherwise it also restricts to that code. In each case blank text loads all matches and
    ''' non-blank text uses the Like query; for example, a row with a code and typed text "BO" calls
    ''' FillByItemCodeNameLike with both.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVPurBillDetail.Visible = True

        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAPurBillDetail.FillByItemName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAPurBillDetail.FillByItemNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAPurBillDetail.FillByItemCodeName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAPurBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid so the user can move its current row, with
    ''' ItemMasterGridIDX set to 2 (the code editor sets 1). The row test here uses DGVBills.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVPurBillDetail.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        ' Return or Tab either finishes item entry, when the name is blank, or accepts the
        ' lookup's current row as the item for this line.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' With only one row, a blank name cannot finish entry and focus stays in the
                ' editor. With two or more rows, confirming removes the blank current row and
                ' moves focus to TextEdit8.
                If DataGridView1.RowCount > 1 Then
                    Dim result As Microsoft.VisualBasic.MsgBoxResult
                    result = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Leaves the grid with no current cell, so no editor is reopened before
                        ' focus moves to TextEdit8.
                        DataGridView1.CurrentCell = Nothing
                        TextEdit8.Focus()
                        DGVPurBillDetail.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' A pick happens only when both DGVBills and the lookup grid have rows; otherwise
                ' the key does nothing further.
                If DGVBills.RowCount > 0 Then
                    If DGVPurBillDetail.RowCount > 0 Then

                        ' Name, code and id come from the lookup's current row, which Up/Down
                        ' navigation may have moved. Code and name are written to the line at
                        ' once, but the id is written only after the duplicate check passes.
                        Dim pickedName As Object = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        Dim pickedCode As Object = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        Dim pickedId As Object = DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value

                        TextEdit19.Text = pickedName
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = pickedCode
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = pickedName

                        ' For every row, each row above or below it is compared.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            'Prevent Adding Same Item Name Again
                            For i As Integer = 0 To DataGridView1.RowCount - 1
                                ' Only the current row is tested, against each other row; the
                                ' RowIndex of cell (1, i) is i, so the row itself is skipped. With
                                ' rows 0 to 2 and row 1 current, rows 0 and 2 are compared. A
                                ' match needs equal values in both column 0 and column 1.
                                If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                    If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then


                                            ' On a duplicate the message goes to the status strip
                                            ' (with Timer1 running), the error provider and a
                                            ' message box. Column 1 of the current row and the
                                            ' editor text are then cleared and focus returns to
                                            ' the editor, leaving itemidcol as it was.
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
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = pickedId

                        ' LabelControl29 shows stock from GetCurStock, using item id, name and
                        ' CSToDate. When IsSingleStkSystem is set it uses GetSingleItemStock with
                        ' the line's name and code instead.
                        If Not IsSingleStkSystem Then
                            LabelControl29.Text = GetCurStock(pickedId, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ' Moving the current cell raises CellLeave for the name cell, which writes
                        ' TextEdit19's text back and hides it. It also raises CellEnter for the
                        ' quantity cell, which opens that cell's editor before the unit data below
                        ' is loaded.
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DGVPurBillDetail.Visible = False

                        ' Reloads the item's master record by matching id, code and name together
                        ' within the company, so a master row whose code or name no longer matches
                        ' the line is not found. Using closes the connection on every exit,
                        ' including the early Exit Sub.
                        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using conn As New SqlConnection(connStr)
                            conn.Open()

                            Dim SQL As String
                            With DataGridView1
                                SQL = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim command = New SqlCommand(SQL, conn)
                                command.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                command.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                command.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                command.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim reader As SqlDataReader = command.ExecuteReader

                                If reader.HasRows Then
                                    reader.Read()
                                    ' When the line's item id differs from olditemidcol, the line
                                    ' is treated as holding a new item. Its quantity unit resets
                                    ' to the master's Salesper, a blank godown becomes id 0 with
                                    ' an empty name, and the return and delivery flags and ids are
                                    ' cleared. Picking the same item again keeps them.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = reader("Salesper")

                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        .Item("isreturncol", .CurrentRow.Index).Value = "False"
                                        .Item("returnIDCol", .CurrentRow.Index).Value = 0
                                        .Item("isdeliverycol", .CurrentRow.Index).Value = "False"
                                        .Item("deliveryIDCol", .CurrentRow.Index).Value = 0
                                    End If

                                    ' Unit data is refreshed on every successful pick. Salespercol
                                    ' takes the master's purper field, which CellEnter reads for
                                    ' the unit combo when modkey is 1.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = reader("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = reader("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = reader("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = reader("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = reader("unittype")

                                    .Item("Salespercol", .CurrentRow.Index).Value = reader("purper")

                                    ' The quantity editor's mask is built by TextMask from the
                                    ' item's decimal field.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(reader("decimal"))

                                Else
                                    ' When no master row matches, the line keeps the code, name
                                    ' and id already written. The current cell goes back to the
                                    ' item name column so the user can pick again.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using

                        ' A successful pick clears any status message left by an earlier duplicate
                        ' warning.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False

                        DGVPurBillDetail.Visible = False

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the editor's
    ''' current text.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Same four-way filtering as TextEdit19_GotFocus, run on every text change. It also runs when
    ''' a pick writes the chosen name into the editor, which refills the lookup for that name.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVPurBillDetail.Visible = True

        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAPurBillDetail.FillByItemName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAPurBillDetail.FillByItemNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAPurBillDetail.FillByItemCodeName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAPurBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the code
    ''' editor's current text.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Up or Down moves focus to the lookup grid with ItemMasterGridIDX set to 1. When DGVBills is
    ''' empty, focus stays in the editor.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVPurBillDetail.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If

        ' A blank code skips straight to the item name cell so the item can be found by name. A
        ' non-blank code is replaced by the code in the lookup's current row.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVBills.RowCount > 0 Then
                    If DGVPurBillDetail.RowCount > 0 Then
                        TextEdit18.Text = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        ' Moving to the name cell makes CellLeave store this code in column 1.
                        ' CellEnter then opens TextEdit19, whose GotFocus filters the lookup by
                        ' that code.
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ' With no lookup match, the typed code is cleared and the user is asked to
                        ' pick one. When DGVBills has no rows, the key does nothing.
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                    End If
                End If
            End If
        End If
    End Sub


End Class
