' Runs the item rows of the godown transfer form by laying single DevExpress editors over
' DataGridView1 cells. Entering or clicking a cell places TextEdit11 (column 1), TextEdit12
' (column 2), TextEdit13 (column 3) or ComboBoxEdit1 (column 4) over it, and leaving the cell
' copies the editor's text back and hides the editor. Typing in TextEdit11 or TextEdit12 refills
' the ItemMaster table through TAItemMaster, so DGVItemMaster lists the matches for the company
' and accounting year. Confirming a match in DGVItemMaster writes it into the current row, rejects
' a repeated item, shows stock, loads unit data from Itemmaster and moves on to quantity.
' ItemMasterGridIDX is set before focus enters the lookup grid and tells it which editor it is
' serving.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports System.Configuration

Partial Public Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Repeats the CellEnter logic. Handling Click as well reopens an overlay when the user clicks
    ''' the cell that is already current, because CellEnter does not fire again for that cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True no editor opens, so cell changes made in that state leave every
        ' overlay closed.
        If DGVLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' For a row whose unittypecol is "Single", no editor opens in column 4 or later,
                ' so the unit combo never appears for that item.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 4 Then Exit Sub
                End If


                If e.ColumnIndex = 1 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The display rectangle is relative to the grid. Adding the grid's Left and
                    ' Top gives a position in the grid's parent, so the overlay lines up only if
                    ' it sits in that same container.
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit12.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit12.Visible = True
                    TextEdit12.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit13.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit13.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit13.Visible = True
                    TextEdit13.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' The unit list is rebuilt from the row's main and inner units each time the
                    ' combo opens. When TransID is 0, the main unit is preselected. When TransID
                    ' is greater than 0, the row's stored qtyunitcol is preselected. A negative
                    ' TransID takes neither branch, and the previous list stays in place.
                    If TransID = 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()

                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf TransID > 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()

                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The preselection above is then replaced by the cell's own value, so the
                    ' combo finally shows what column 4 already holds.
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the matching overlay when focus moves into a cell. This includes changes made in code
    ''' by setting CurrentCell, which is how the KeyDown handlers below step the user from code to
    ''' name to quantity.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad Then Exit Sub

        With DataGridView1
            If e.RowIndex >= 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 4 Then Exit Sub
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit12.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit12.Visible = True
                    TextEdit12.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit13.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit13.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit13.Visible = True
                    TextEdit13.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    If TransID = 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()

                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf TransID > 0 Then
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
    ''' Commits an overlay back to its cell. The Visible check means only an editor that CellEnter
    ''' or CellClick actually opened is copied, so leaving a column whose editor was never shown
    ''' does not overwrite the cell.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit11.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                    TextEdit11.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit12.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit12.Text
                    TextEdit12.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit13.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit13.Text
                    TextEdit13.Visible = False
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Focus moves to TextEdit1 before the panel is hidden, so the caret lands on a known field
    ''' rather than wherever WinForms would send it.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same pattern for GroupControl7. DateEdit1 gets focus when it is enabled; otherwise
    ''' TextEdit1 does.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If DateEdit1.Enabled = True Then
            DateEdit1.Focus()
        Else : TextEdit1.Focus()
        End If
        GroupControl7.Visible = False
    End Sub

    ''' <summary>
    ''' Every change to the code text runs a database query that refills
    ''' EasyaccountDataSet.ItemMaster for MyCompanyID and CurAcYear, and DGVItemMaster, made visible
    ''' here, shows the result. Blank text loads the whole list; any other text runs the Like query
    ''' with the typed text. When CSUseItemFilter is set, the F variants are used instead, each
    ''' given "Godown Transfer" twice. Errors are shown in a message box and are not rethrown.
    ''' </summary>
    Private Sub TextEdit11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.TextChanged
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit11.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Godown Transfer", "Godown Transfer")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit11.Text, "Godown Transfer", "Godown Transfer")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Up or Down hands focus to the lookup grid and sets ItemMasterGridIDX to 1, so
        ' DGVItemMaster_KeyDown knows to return a code to TextEdit11. When there are no matches,
        ' focus stays here.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()
            Else : TextEdit11.Focus()
            End If
        End If
        ' Enter or Tab moves on to the name cell. That cell change fires CellLeave, which writes
        ' TextEdit11's text into column 1, and then CellEnter, which opens TextEdit12. A blank
        ' code is accepted, which lets the user search by name alone.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' The code is taken from the lookup grid's current row, not from the typed
                    ' text. Typing part of a code and pressing Enter therefore picks the
                    ' highlighted match, such as the first row of the Like results.
                    TextEdit11.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value()
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' When there is text but no match, the code is cleared, Timer1 is switched on
                    ' along with the status text, and the user is kept in the field.
                    TextEdit11.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit11.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like TextEdit11_TextChanged but for names, with one more split. If the row already
    ''' holds an item code, the CodeName queries limit the names to that code, which gives four
    ''' queries in each filter mode. The argument order differs between them: FillByItemCodeName
    ''' takes the code before CurAcYear, while FillByFItemCodeItemName takes CurAcYear first, so
    ''' each call must match its own adapter signature.
    ''' </summary>
    Private Sub TextEdit12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit12.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit12.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit12.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit12.Text, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit12.Text, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits a lookup selection on Enter or Tab; the CurrentRow check keeps an empty lookup grid
    ''' from being read. ItemMasterGridIDX chooses the target: 1 returns only a code, and 2 fills
    ''' the whole row.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                ' Setting CurrentCell to the name column fires CellLeave, which copies this code
                ' into column 1, and then CellEnter, which opens TextEdit12.
                TextEdit11.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value()
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
            If ItemMasterGridIDX = 2 Then
                ' Code and name are written into the row before the scan below, so the scan
                ' compares this row's new values with every other row.
                TextEdit12.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value()
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value()
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value()
                ' Runs for every row, the first included. It flags another row whose
                ' item code and name both equal this row's.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Example: rows 0 and 2 both hold code A1 and name Bolt, and row 2 is current.
                    ' At R = 0 the match is found and the message is shown. Column 1 of row 2 is
                    ' blanked, TextEdit12 is cleared and refocused, and the handler ends before
                    ' item id, stock or units are set.
                    For R As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, R).RowIndex Then
                            If DataGridView1.Item("itemcodecol", R).Value = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item("itemnamecol", R).Value = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit12, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit12.Text = ""
                                    TextEdit12.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' Reached only when no other row has the same code and name. The item id stored
                ' here is then used as @itemid in the Itemmaster query below.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value()

                ' The figure in LabelControl29 normally comes from GetCurStock, keyed by item id
                ' and name up to CSToDate. When IsSingleStkSystem is set, it comes from
                ' GetSingleItemStock instead, keyed by name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit12.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' Moving to the quantity cell fires CellEnter, which opens TextEdit13 and runs
                ' TextEdit13_GotFocus while decplacecol still holds the row's earlier value. The
                ' EditMask assignment after the unit columns are filled replaces that mask.
                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                DGVItemMaster.Visible = False

                ' A new connection built from the MyConnectionString app setting serves this
                ' single lookup. It is disposed in Finally, which also runs on the Exit Sub inside
                ' the Try.
                Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim ObjConStr As New SqlConnection(ConStr)
                Try
                    ObjConStr.Open()
                    Dim MySQLCmd As String
                    With DataGridView1
                        ' The parameterised query matches id, code, name and company together, and
                        ' only the first returned row is read.
                        MySQLCmd = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"

                        Dim ObjSQLCmd As New SqlCommand(MySQLCmd, ObjConStr)
                        ObjSQLCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        ObjSQLCmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        ObjSQLCmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        ObjSQLCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim ObjSQLDataReader As SqlDataReader = ObjSQLCmd.ExecuteReader

                        If ObjSQLDataReader.HasRows = True Then
                            ObjSQLDataReader.Read()

                            ' qtyunitcol later preselects the unit combo for an existing
                            ' transaction. mainunitcol and innerunitcol fill that combo's list,
                            ' unittypecol "Single" blocks columns 4 and beyond, and decplacecol
                            ' drives TextEdit13's mask.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = ObjSQLDataReader("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = ObjSQLDataReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = ObjSQLDataReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = ObjSQLDataReader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = ObjSQLDataReader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = ObjSQLDataReader("unittype")

                            ' The mask is reapplied here because TextEdit13 already gained focus,
                            ' with a mask built from the old decplacecol, when the current cell
                            ' moved to quantity above.
                            TextEdit13.Properties.Mask.EditMask = TextMask(ObjSQLDataReader("decimal"))
                        Else
                            ' When no Itemmaster row matches, the user is warned and sent back to
                            ' the name cell, and the unit columns keep their previous values.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If

                    End With
                Finally
                    If ObjConStr IsNot Nothing Then
                        ObjConStr.Dispose()
                    End If
                End Try

                ' On the normal path, this clears the status label and Timer1 and keeps the lookup
                ' grid hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the quantity mask from the current row's decplacecol each time the editor gains
    ''' focus. Rows whose items allow different decimal places therefore each get their own input
    ''' format through TextMask.
    ''' </summary>
    Private Sub TextEdit13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit13.GotFocus
        With DataGridView1
            TextEdit13.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

End Class
