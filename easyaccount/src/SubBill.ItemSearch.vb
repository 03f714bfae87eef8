' Partial form code for item lookup on a bill screen. It loads the bill's already billed
' delivery-challan references into a checked combo box, and it drives an item-master lookup grid
' from two text boxes, one for the code and one for the name. The lookup only runs while
' ComboBoxEdit10 reads "Direct Bill". Each GotFocus and TextChanged handler refills
' EasyaccountDataSet.ItemMaster through TAItemMaster, which the DGVItemMaster grid displays. The
' fill query is picked from CSUseItemFilter, whether the typed text is blank and, for names,
' whether the current DataGridView1 row already has an item code. KeyDown on the code box moves
' focus into that grid and copies the chosen code back.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills CheckedComboBoxEdit2 with every SubinDCMain row marked isbilled='True' for the current
    ''' SubBillID, ContractorID, CurAcYear and MyCompanyID, ordered by dcrefno. Each row is added
    ''' already checked, and items are appended to whatever the list holds at the time of the call.
    ''' </summary>
    Private Sub LoadSelDCs()
        ' The connection is disposed at End Using, and that also closes the reader, which is never
        ' disposed on its own.
        Dim CnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlConnection(CnStr)
            Conn.Open()
            Dim SQLStr As String = "SELECT SubDCID, DCrefNo FROM SubinDCMain WHERE isbilled='True' and billid=@billid and contractorid=@contractorid" & _
            " and year=@year and compid=@compid order by dcrefno"
            Dim cmd As New SqlCommand(SQLStr, Conn)
            ' Each key goes through CStr, so AddWithValue sends all four parameters as string
            ' values and SQL Server converts them to the column types when it compares.
            cmd.Parameters.AddWithValue("@billid", CStr(SubBillID))
            cmd.Parameters.AddWithValue("@contractorid", CStr(ContractorID))
            cmd.Parameters.AddWithValue("@year", CStr(CurAcYear))
            cmd.Parameters.AddWithValue("@compid", CStr(MyCompanyID))
            Dim rd As SqlDataReader
            rd = cmd.ExecuteReader
            ' With no matching rows nothing is added, so the combo keeps any items it held before.
            If rd.HasRows = True Then
                While rd.Read
                    With CheckedComboBoxEdit2
                        ' Each entry is built from the row's dcrefno and subdcid, read in that
                        ' order.
                        .Properties.Items.Add(New LedList(rd("dcrefno"), rd("subdcid")), CheckState.Checked, False)
                    End With
                End While
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Shows the lookup grid and loads candidate item codes when the code box gets focus in Direct
    ''' Bill mode. With CSUseItemFilter False, a blank box loads all codes for the company and year,
    ''' while typed text such as "AB" goes to FillByItemCodeLike. With the flag True, the F variants
    ''' also pass ComboBoxEdit11.Text and the fixed "Job Work" string.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then
            Me.DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then  'use item code master filtering
                    Try
                        ' Fill errors are shown as a message box and are swallowed, so focus
                        ' handling carries on whatever the grid then holds.
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                Else                                'use item code like filter
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                End If
            Else
                ' Same blank or typed split as above, but here the filter also uses
                ' ComboBoxEdit11.Text and "Job Work".
                If Trim(TextEdit18.Text) = "" Then                 'use item code master filtering   CSUseItemFilter = True
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work")
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                Else                                    'use item code like filtering
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Job Work")
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyboard handling for the code box. Up and Down hand focus to the lookup grid, while Enter
    ''' and Tab accept a code or reject the entry.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' Arrow keys do something only in Direct Bill mode. If the grid has rows,
        ' ItemMasterGridIDX is set to 1 before focus moves to the grid; if it is empty, focus
        ' stays in the code box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If Me.DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If
        End If
        ' Enter and Tab are handled whatever the bill type, so DataGridView1 must have a current
        ' row here or the CurrentRow.Index reads fail.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty code is allowed: the cursor moves to the ItemNameCol cell of the same bill
            ' row, so the user can pick the item by name instead.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            Else
                If Me.DGVItemMaster.RowCount > 0 Then
                    ' The code is taken from the lookup grid's current row, not from what was
                    ' typed. Typing "AB" while the grid's current row shows "AB100" puts "AB100"
                    ' in the box. That assignment fires TextChanged, which refills the grid with a
                    ' like-filter on the full code.
                    TextEdit18.Text = Me.DGVItemMaster("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    ' Stopping Timer1 and hiding the status label clears the warning that the
                    ' no-match branch below turns on.
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                Else
                    ' Clearing the box fires TextChanged, which, in Direct Bill mode, reloads the
                    ' full code list before the warning is shown.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!" : Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "ITEM CODE..!?")
                    ' Focus is put back in the code box so the user cannot leave it with an
                    ' unmatched code.
                    TextEdit18.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the box's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
    ''' <summary>
    ''' Loads candidate item names when the name box gets focus in Direct Bill mode. There are eight
    ''' fill queries: CSUseItemFilter on or off, the bill row's itemcodecol blank or set, and the
    ''' name text blank or typed. When a code is already set, it is passed on so the list is
    ''' narrowed to that code.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then
            Me.DGVItemMaster.Visible = True
            With DataGridView1
                If CSUseItemFilter = False Then
                    ' DataGridView1 must have a current row, and its itemcodecol value must
                    ' convert to a string for Trim.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then              'use item name master filtering
                            Try
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                            'use item name like filtering
                            Try
                                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then          'use item code + name master filtering
                            Try
                                ' FillByItemCodeName takes the item code before CurAcYear, while
                                ' FillByFItemCodeItemName below takes the year first. Each call
                                ' must follow its own adapter method's parameter order.
                                Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                        'use item code + name like filtering
                            Try
                                ' Takes the code, then the year, then the typed name, so both the
                                ' existing code and the partial name narrow the list.
                                Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then              'use item name master filtering
                            Try
                                ' In filter mode every name query also carries ComboBoxEdit11.Text
                                ' and "Job Work", just as the code-box queries do.
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                            'use item name like filtering
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then          'use item code + name master filtering
                            Try
                                ' Order here is company, year, code, then the two filter values.
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                        'use item code + name like filtering
                            Try
                                ' All of these fill the same ItemMaster table, so whichever
                                ' handler runs last decides what DGVItemMaster shows.
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        ' Typed name characters pass through TCase in the same way as the code box.
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Runs the same four-way code query as the GotFocus handler on each text change, so the grid
    ''' follows every keystroke. The two handlers must be kept identical, or focusing the box and
    ''' typing in it would show different lists.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then
            ' Showing the grid again here reopens it if it was hidden after focus had already
            ' arrived.
            DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then  'use item code master filtering
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                Else                                'use item code like filter
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                End If
            Else
                ' Blank text in filter mode reloads the full filtered code list, which also
                ' happens when the KeyDown handler clears the box.
                If Trim(TextEdit18.Text) = "" Then                 'use item code master filtering   CSUseItemFilter = True
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work")
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                Else                                    'use item code like filtering
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Job Work")
                    Catch t As Exception
                        MessageBox.Show(t.Message)
                    End Try
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Name-box counterpart of the code TextChanged handler. It repeats the eight-way choice from
    ''' TextEdit19_GotFocus on each edit, so the same row and cell preconditions apply on every
    ''' keystroke.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            With DataGridView1
                If CSUseItemFilter = False Then
                    ' The item code is read from the bill row on each change, so a code picked
                    ' after the name box took focus changes which query runs on the next
                    ' keystroke.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then              'use item name master filtering
                            Try
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                            'use item name like filtering
                            Try
                                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then          'use item code + name master filtering
                            Try
                                ' Same code-before-year order as the GotFocus branch, with the
                                ' bill row's itemcodecol value passed as it is.
                                Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                        'use item code + name like filtering
                            Try
                                Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then              'use item name master filtering
                            Try
                                ' "Job Work" and ComboBoxEdit11.Text are passed together with the
                                ' company and year, just as in the GotFocus branch.
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                            'use item name like filtering
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then          'use item code + name master filtering
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        Else                                        'use item code + name like filtering
                            Try
                                ' A failure in this last branch is reported like every other fill,
                                ' by a message box, and no exception is raised.
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work")
                            Catch t As Exception
                                MessageBox.Show(t.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        End If

    End Sub
End Class
