' Two handlers refill a lookup grid and pick an item code for the current row of DataGridView1 on
' the sales return form. Typing in TextEdit19 re-queries either the item master or the customer's
' sales bill details, narrowed by the row's item code and the typed text. Up/Down in TextEdit18
' moves focus into that lookup grid, and Enter/Tab copies the selected code back into TextEdit18.
' Both handlers pick the grid by the same rule: DGVBills.RowCount and ISSalesReturnAllItems. If
' that rule changes in one handler, it must change in the other too, or the code taken will come
' from a grid that was not refilled.
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.MessageBox

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The typed character is replaced by whatever TCase returns for it and the box's current text,
    ''' before the control inserts it.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Runs on every text change, so each keystroke issues one database fill. Each fill is wrapped
    ''' so a failure only shows its message and leaves the form open. Every branch reads
    ''' DataGridView1.CurrentRow.Index, so the grid must have a current row when this fires.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged

        With DataGridView1

            ' With no bills listed, the lookup always comes from the item master, whatever
            ' ISSalesReturnAllItems says.
            If DGVBills.RowCount <= 0 Then

                DGVItemMaster.Visible = True

                ' When CSUseItemFilter is off, plain item master queries are used. When it is on,
                ' the F-variants also pass ComboBoxEdit11's text and the literal "Sales Return".
                If CSUseItemFilter = False Then
                    ' A blank item code in the current row gives a name-only query. Otherwise the
                    ' row's code is passed on, and the parameter order differs per method. For
                    ' example, FillByItemCodeName takes the code before CurAcYear, while the
                    ' F-variants take CurAcYear first.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        ' Trim is used only to test for blank. The Like query receives
                        ' TextEdit19.Text untrimmed, so "  ab" is passed with its leading spaces.
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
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
                Else
                    ' Same four-way split as the unfiltered branch: code blank or not, times
                    ' search text blank or not, each calling the filtered counterpart.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else

                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else

                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        End If
                    End If

                End If

            Else
                ' With bills present and ISSalesReturnAllItems off, the lookup is limited to this
                ' customer's sales bill lines. It is filled into EasyaccountDataSet1 and shown in
                ' DGVSalesBillDetail rather than the item master grid.
                If ISSalesReturnAllItems = False Then
                    DGVSalesBillDetail.Visible = True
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
                                ' CustomerID comes before the company and year here, unlike the
                                ' item master methods, and the item code comes last.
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
                Else
                    ' With ISSalesReturnAllItems on, the same item master queries as the
                    ' unfiltered path are used. CSUseItemFilter is not consulted in this branch.
                    DGVItemMaster.Visible = True
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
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
                End If


            End If

        End With
    End Sub

    ''' <summary>
    ''' Same character handling as TextEdit19, applied against TextEdit18's own text.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub


    ''' <summary>
    ''' Up/Down hands keyboard control to the lookup grid. Enter/Tab commits the grid's current row
    ''' as the item code, or moves on when the box is blank.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown

        ' The grid is chosen by the same rule as in TextEdit19_TextChanged. ItemMasterGridIDX is
        ' set to 1 only when focus actually moves into a non-empty grid. An empty grid leaves
        ' focus in TextEdit18.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                If ISSalesReturnAllItems = False Then
                    If DGVSalesBillDetail.RowCount > 0 Then
                        ItemMasterGridIDX = 1
                        DGVSalesBillDetail.Focus()
                    Else
                        TextEdit18.Focus()
                    End If
                Else
                    If DGVItemMaster.RowCount > 0 Then
                        ItemMasterGridIDX = 1
                        DGVItemMaster.Focus()
                    Else
                        TextEdit18.Focus()
                    End If
                End If
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If

        End If

        ' Or is used, not OrElse, but both operands are simple comparisons, so evaluating both has
        ' no side effect.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code needs no lookup. The cell moves straight to ItemNameCol on the same
            ' row, Timer1 is stopped and the status label is hidden.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else

                If DGVBills.RowCount > 0 Then
                    If ISSalesReturnAllItems = False Then
                        If DGVSalesBillDetail.RowCount > 0 Then
                            ' The detail grid's code column is ItemCodeCol2. The item master
                            ' branches read ItemCodeCol1, so the column name must match the grid
                            ' chosen. The value taken is from the grid's current row, whatever the
                            ' user last highlighted.
                            TextEdit18.Text = DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            ' Moving DataGridView1 to ItemNameCol on the same row ends code entry
                            ' for that row only after a code has been copied in.
                            DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                        Else
                            ' When the chosen grid has no rows, the typed code is discarded and
                            ' the status text is set. Timer1 is enabled, a message box is shown,
                            ' and focus stays in TextEdit18 so the user must retry.
                            TextEdit18.Text = ""
                            ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                            Timer1.Enabled = True
                            MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                            TextEdit18.Focus()
                        End If
                    Else
                        ' Same commit logic as the sales bill branch, but reading the item master
                        ' grid because all items are allowed.
                        If DGVItemMaster.RowCount > 0 Then
                            TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                            DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                        Else
                            TextEdit18.Text = ""
                            ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                            Timer1.Enabled = True
                            MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                            TextEdit18.Focus()
                        End If
                    End If
                Else
                    ' No bills means the item master grid is the only source, matching the fill
                    ' done in TextEdit19_TextChanged for that case.
                    If DGVItemMaster.RowCount > 0 Then
                        TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ' The empty-grid handling is identical in all three branches: clear, flag
                        ' in the status strip, start Timer1, show the message box, refocus.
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
