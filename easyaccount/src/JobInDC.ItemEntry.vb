' Item code and item name entry for the rows of DataGridView1, backed by a lookup grid
' (DGVItemMaster) that is filled from the ItemMaster table adapter. Typing in or entering either
' editor refills the lookup for the current company and year, and the Up and Down keys move focus
' into the lookup. Enter or Tab copies the highlighted lookup row into the current grid row.
' Confirming a name also rejects duplicates, shows stock, loads unit settings from the Itemmaster
' table and then moves to quantity or description. When CSUseItemFilter is set, every lookup uses
' the filtered fill methods with the "JobWork Input DC" arguments.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.TextEdit
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Globalization.CultureInfo
Imports System.Data.OleDb
Imports easyaccount.global_contansts.ModuleSecurity
Imports easyaccount.CurBalance
Imports easyaccount.CurStockFunctions
Imports easyaccount.PurchaseModule
Imports easyaccount.easyvat
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting

Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the lookup on every keystroke in the code editor. Empty text loads all codes for
    ''' MyCompanyID and CurAcYear, and any other text uses the Like variant with the typed text. A
    ''' failed fill is reported in a message box and not rethrown, so typing can go on.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        'item code
        DGVItemMaster.Visible = True
        ' With CSUseItemFilter on, the F-prefixed fill methods are used instead, each taking the
        ' "JobWork Input DC" string twice in addition to the usual arguments.
        If CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "JobWork Input DC", "JobWork Input DC")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "JobWork Input DC", "JobWork Input DC")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup choice as TextEdit19_TextChanged, so the list is current as soon as the
    ''' name editor is entered, even before anything is typed. The choice has eight branches: filter
    ''' on or off, a row code present or absent, and name text empty or typed.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' item name
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' A blank code cell in the current row means no code was confirmed, so names are
                ' listed without a code restriction. Otherwise the lookup is limited to names
                ' under that row's code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Handles navigation and confirmation in the name editor. Up or Down moves into the lookup
    ''' grid only when it has rows, and records 3 in ItemMasterGridIDX, where the code editor
    ''' records 2.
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
        ' Enter or Tab on a blank name is the way to finish item entry. If the grid holds more
        ' than one row, the user is asked to confirm, and Yes removes the current, unfilled row
        ' and moves on to TextEdit10. With a single row there is nothing to finish, so focus stays
        ' put.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim vMsg As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If vMsg = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' The current cell is cleared after the removal so that no grid row stays
                        ' selected while focus leaves the grid.
                        DataGridView1.CurrentCell = Nothing
                        TextEdit10.Focus()
                        DGVItemMaster.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' If the lookup is empty, the name is not accepted and nothing else happens.
                If DGVItemMaster.RowCount > 0 Then
                    ' The chosen code and name are written into the row before the duplicate scan,
                    ' because the scan compares the other rows against the current row's cells.
                    TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                    If DataGridView1.RowCount > 1 Then
                        For i As Integer = 0 To DataGridView1.RowCount - 1
                            ' Walks every other row, skipping the current one. A row counts as a
                            ' duplicate when its item code and name (cells 1 and 2) equal the
                            ' current row's.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                    ' For example, if row 0 holds code A1 and name Bolt and the
                                    ' user picks A1/Bolt on row 2, then i = 0 matches on both
                                    ' cells and the pick is rejected. A1 with a different name is
                                    ' allowed.
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' Only cell 1 and the editor text are cleared here.
                                            ' The item id is written later, so a rejected pick
                                            ' never changes itemidcol.
                                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                            End If
                        Next
                    End If

                    ' The item id is set only once the pick has passed the duplicate check.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                    ' With IsSingleStkSystem off, stock is looked up by item id and name up to
                    ' CSToDate. With it on, stock is looked up from the row's name and code. The
                    ' result is shown in LabelControl12.
                    If IsSingleStkSystem = False Then
                        LabelControl12.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                    Else
                        LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    ' Without purchase item descriptions, focus jumps straight to the quantity
                    ' cell and any old description is blanked. With them, the description panel is
                    ' shown level with the name editor and prefilled from the row.
                    If UsePurItemDesc = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        ComboBoxEdit18.Focus()
                    End If

                    DGVItemMaster.Visible = False

                    ' Re-reads the item by id, code, name and company to fetch its unit settings.
                    ' The Using block closes the connection on every path, including the Exit Sub
                    ' below.
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using myConnection As New SqlConnection(connectionString)
                        myConnection.Open()
                        With DataGridView1
                            ' Parameters carry the grid values, and code and name are converted to
                            ' strings first, so the typed text never becomes part of the SQL text.
                            Dim queryString As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim commnd As SqlCommand
                            commnd = New SqlCommand(queryString, myConnection)
                            commnd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            commnd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                            commnd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                            commnd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim reader As SqlDataReader
                            reader = commnd.ExecuteReader()

                            ' No matching row means the master record no longer matches the id,
                            ' code and name that were just picked. The user is asked to restore
                            ' the item, and focus returns to the name cell without setting units.
                            If reader.HasRows = True Then
                                reader.Read()
                                ' A different old item id means the row now holds a different
                                ' item, or a new one. In that case the quantity unit is reset to
                                ' the item's purper value, a blank godown is set to id 0 with an
                                ' empty name, and the description is marked as not chosen.
                                ' Re-confirming the same item keeps the unit and godown already
                                ' entered.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = reader("purper")
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If
                                    .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                End If
                                ' Unit details and decimal places are refreshed on every
                                ' confirmation, whether or not the item changed.
                                .Item("mainunitcol", .CurrentRow.Index).Value = reader("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = reader("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = reader("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = reader("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = reader("unittype")
                                ' The edit mask of TextEdit20 comes from the item's decimal count
                                ' through TextMask, so later input there follows that item's
                                ' precision.
                                TextEdit20.Properties.Mask.EditMask = TextMask(reader("decimal"))
                            Else
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    ' On success, the status timer is stopped and the status label is hidden,
                    ' clearing any earlier warning such as the duplicate message.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is passed through TCase together with the text so far, before the
    ''' editor inserts it.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Same lookup choice as TextEdit19_GotFocus, repeated on every change to the name text so that
    ''' the list follows what is typed.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "JobWork Input DC", "JobWork Input DC")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each typed code character is passed through TCase, as in the name editor.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
    ''' <summary>
    ''' Handles navigation and confirmation in the code editor. Up or Down moves into a non-empty
    ''' lookup and records 2 in ItemMasterGridIDX.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                ItemMasterGridIDX = 2
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed: Enter or Tab skips straight to the name cell, so an item
            ' can be chosen by name alone.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Exit Sub
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' The editor takes the highlighted lookup code, which can differ from the
                    ' partial text typed, and focus then moves on to the name cell.
                    TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ITEM CODE..!?")
                    TextEdit18.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub
End Class
