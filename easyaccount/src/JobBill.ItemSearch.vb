' Drives the item-lookup side of the job bill form: it loads the bill's delivery challans into a
' checked combo, and it refreshes a popup item grid while the user types an item code (TextEdit18)
' or item name (TextEdit19). Both boxes refill EasyaccountDataSet.ItemMaster through TAItemMaster
' on focus and on every text change, but only when ComboBoxEdit10 reads "Direct Bill". The query
' is chosen from CSUseItemFilter, whether the typed text is blank and, for names, whether the
' current DataGridView1 row already holds an item code. Key handling moves focus between the code
' box, DGVItemMaster and DataGridView1's ItemNameCol, using Timer1 and ToolStripStatusLabel1 to
' flag a missing code.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills CheckedComboBoxEdit2 with the DCs already marked billed against JobBillID for the
    ''' current customer, year and company, sorted by DC reference number. Existing combo items are
    ''' not cleared first, so a second call appends the same DCs again.
    ''' </summary>
    Private Sub LoadSelDCs()
        Dim qstr As String
        Dim SqlCmd As SqlCommand

        Dim sConnection As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using Connection As New SqlConnection(sConnection)

            Connection.Open()
            Dim sqlReader As SqlDataReader

            qstr = "SELECT jobDCID, DCrefNo FROM joboutDCMain WHERE isbilled='True' and billid=@billid and CustomerID=@customerid and year=@year and compid=@compid order by dcrefno"

            SqlCmd = New SqlCommand(qstr, Connection)
            SqlCmd.Parameters.AddWithValue("@billid", JobBillID)
            SqlCmd.Parameters.AddWithValue("@customerid", CustomerID)
            ' CurAcYear is converted to a string before binding, so the year is sent as a text
            ' parameter.
            SqlCmd.Parameters.AddWithValue("@year", CStr(CurAcYear))
            SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            sqlReader = SqlCmd.ExecuteReader()
            ' With no matching rows nothing is added and the combo keeps whatever items it already
            ' had.
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    With CheckedComboBoxEdit2
                        ' Each row goes to LedList with the DC reference number first and jobDCID
                        ' second, and is added in the Checked state, so every listed DC starts out
                        ' ticked.
                        .Properties.Items.Add(New LedList(sqlReader.Item("dcrefno"), sqlReader("jobdcid")), CheckState.Checked, False)
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Refreshes the item grid when the code box gains focus, so the list matches whatever code
    ''' text is already there. Outside Direct Bill mode the grid is neither shown nor refilled.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True

            ' Four queries, picked by two tests: filter on or off, and code text blank or not. For
            ' example, with the filter off and "AB" typed, FillByItemCodeLike runs with "AB"; with
            ' the filter on and the box blank, FillByFItemCode runs with ComboBoxEdit11's text and
            ' the fixed "Job Work Inward".
            If Not CSUseItemFilter Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        ' A failed fill is only reported in a message box and is not rethrown, so
                        ' focus handling carries on.
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work Inward")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Job Work Inward")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Arrow keys hand focus to the item grid, and Enter or Tab commits the code and moves on. The
    ''' Enter/Tab branch runs in every bill mode, not only Direct Bill.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' ItemMasterGridIDX is set to 1 just before focus passes to the grid.
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    ' With an empty grid there is nothing to move into, so focus stays in the code
                    ' box.
                    TextEdit18.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is accepted as is. DataGridView1 must have a current row, because the
            ' current cell moves to ItemNameCol on that same row.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' Copies the grid's currently selected code into the box. Setting Text raises
                    ' TextEdit18_TextChanged, which in Direct Bill mode requeries the grid using
                    ' that exact code before the cell moves.
                    TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' Clearing the text also raises TextChanged, which refills the grid with the
                    ' unfiltered code list. Timer1 is then enabled with the warning text, and
                    ' focus returns to the box.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", vbOKOnly + vbInformation, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If

        End If

    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the box's
        ' current text. This runs before the character is inserted, so the new text reaching
        ' TextChanged already carries the changed character.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Refreshes the item grid by name when the name box gains focus. The current DataGridView1
    ''' row's item code narrows the query, so a row that already has a code only offers names tied
    ''' to it.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            With DataGridView1
                ' Eight queries in all: filter on/off × row code blank/set × name text blank/set.
                ' For example, with the filter off, the row code "P01" and the name box blank,
                ' FillByItemCodeName runs with "P01". The unfiltered code variants take the item
                ' code before CurAcYear, while the filtered ones take it after, so keep that
                ' argument order when changing these calls.
                If Not CSUseItemFilter Then
                    ' DataGridView1.CurrentRow must exist here, otherwise reading the cell fails
                    ' before any query runs.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then

                            Try
                                TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else

                            Try
                                TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then

                            Try
                                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    End If
                Else 'if item filter
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then 'blank itemcode and blank itm name
                            Try
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    Else  'itemcode not empty
                        If Trim(TextEdit19.Text) = "" Then 'itm name blan
                            Try
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else ' itmname not blank
                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same keystroke conversion as the code box, applied against the name box's current text.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Repeats the focus-time query on every change to the code text, so the grid narrows as each
    ''' character is typed. Programmatic changes from the KeyDown handler take this path too. Any
    ''' change to the query choice must be mirrored in TextEdit18_GotFocus so focus and typing show
    ''' the same list.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            If Not CSUseItemFilter Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work Inward")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Job Work Inward")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Repeats the name query on every change to the name text, with the same eight-way choice as
    ''' TextEdit19_GotFocus. The two must be kept identical, because the row's item code and the
    ''' filter settings are re-read on each keystroke.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            With DataGridView1
                If Not CSUseItemFilter Then
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then

                            Try
                                TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else

                            Try
                                TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then

                            Try
                                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    End If
                Else 'if item filter
                    ' When the filter is on, ComboBoxEdit11's text and the fixed "Job Work Inward"
                    ' are passed to every filtered variant alongside the company and year.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then 'blank itemcode and blank itm name
                            Try
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    Else  'itemcode not empty
                        If Trim(TextEdit19.Text) = "" Then 'itm name blan
                            Try
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else ' itmname not blank
                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Job Work Inward")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        End If
    End Sub
End Class
