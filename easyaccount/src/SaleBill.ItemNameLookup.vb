' Drives a search-as-you-type item picker on the sale bill form. Each edit in TextEdit19 refills
' one of two lookup grids, chosen by the bill type in ComboBoxEdit10: the item master grid for
' "Direct Bill" and the sales-order items grid for "PO Bill". The fill query is picked by whether
' the bill grid's current row already has an item code, whether the search text is blank, and, for
' direct bills, whether CSUseItemFilter is set. TextEdit18's key handler moves focus into
' whichever lookup grid is in use. On Enter or Tab it copies that grid's selected item code back
' into TextEdit18 and moves the bill grid to its item name column.
Imports System.Windows.Forms
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        ' KeyPress fires before the character is inserted, so TCase receives the new character
        ' together with the text as it stood before this key; its result replaces the character
        ' typed.
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged

        ' Only the exact strings "Direct Bill" and "PO Bill" are handled; any other value leaves
        ' both grids and their data untouched.
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False
            With DataGridView1
                ' When CSUseItemFilter is True, the F-prefixed queries run instead, each adding
                ' ComboBoxEdit11's text and the literal "Sales" to the same company and year
                ' arguments.
                If CSUseItemFilter = False Then
                    ' The bill grid's current row is read outside any Try, so this handler needs
                    ' DataGridView1 to have a current row. A blank item code there means searching
                    ' by name alone; a filled code is passed into the query as well.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        ' Blank is judged after trimming, but the Like query gets the untrimmed
                        ' text: "  " loads the whole list for the company and year, while " ab" is
                        ' passed on as " ab".
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                ' A failed fill only shows the exception message; the grid keeps
                                ' its earlier rows and the handler returns normally.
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
                                ' This query takes the item code before CurAcYear, while the
                                ' filtered code queries below take the year first, so argument
                                ' order must be checked per method.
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
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Sales")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If

                End If
            End With
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' PO bills query SalesOrderSelDetail in the second dataset, scoped by CustomerID as
            ' well as company and year; CSUseItemFilter plays no part in this branch.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Same TCase handling as the search box, applied to the item code box.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' Up or Down hands focus to the lookup grid only when it has rows, setting
        ' ItemMasterGridIDX to 1 first; with no rows, focus stays in TextEdit18.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            Else
                If DGVPOItems.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVPOItems.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If
        End If
        ' Enter and Tab commit the entry: a blank box simply moves on to the item name cell, and a
        ' non-blank box must be resolved against the visible lookup grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                ' Stops Timer1, which the no-match path below enables, and hides the status label
                ' once the entry is settled.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    If DGVItemMaster.RowCount > 0 Then
                        ' The current lookup row's code overwrites the typed text, so a partial
                        ' entry such as "ab" is committed as the full code of the highlighted
                        ' item.
                        TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ' With no rows to choose from, the text is cleared and the status label
                        ' gets the prompt. Timer1 is enabled, a message box is shown and focus
                        ' returns to TextEdit18, so the user cannot leave with an unmatched code.
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                    End If
                ElseIf ComboBoxEdit10.Text = "PO Bill" Then
                    If DGVPOItems.RowCount > 0 Then
                        ' Mirrors the direct-bill branch, but reads ItemCodeCol2 from the
                        ' sales-order grid.
                        TextEdit18.Text = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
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
            End If
        End If
    End Sub

End Class
