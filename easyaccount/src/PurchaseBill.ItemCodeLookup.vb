' Drives the item lookup grids on the purchase bill as the user enters the item code box
' (TextEdit18) or the item name box (TextEdit19). ComboBoxEdit10 picks the source: "Direct Bill"
' fills the ItemMaster table behind DGVItemMaster, and "PO Bill" fills the supplier's
' PurOrderSelDetail table behind DGVPOItems. For direct bills, CSUseItemFilter switches to the "F"
' queries, which also take ComboBoxEdit11.Text and the literal "Purchase". The name lookup is
' narrowed to the item code already in the current row of DataGridView1. Each query runs inside
' its own Try, so a failure shows a message box and the handler carries on.
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the code box is entered, so the list appears before anything is typed. Its body
    ''' matches TextEdit18_TextChanged branch for branch, so a change to one must be made to both.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ' This is an exact string match. Any other value of ComboBoxEdit10, including empty,
        ' leaves both grids as they are and runs no query.
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            ' With the filter off, the category in ComboBoxEdit11 is ignored. With it on, the "F"
            ' queries below pass ComboBoxEdit11.Text and "Purchase" as well.
            If CSUseItemFilter = False Then
                ' Trim is used only for the blank test, so whitespace-only text loads the full
                ' code list. The untrimmed text is what gets passed on: " AB" is sent with its
                ' leading space.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        ' On an exception the message is shown and the grid stays visible, already
                        ' shown above, with whatever the table then holds.
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        ' The argument order here is company, year, then the typed text.
                        TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        ' The filtered full list needs no typed text, only the category and the
                        ' fixed "Purchase" argument.
                        TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Purchase")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' Only the PO grid is shown here; DGVItemMaster is not hidden, unlike in
            ' TextEdit19_GotFocus.
            DGVPOItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' Rows are scoped to SupplierID, so a supplier must already be chosen for this
                    ' list to be meaningful.
                    TAPurOrderSelDetail.FillItemCode(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    ' Unlike the ItemMaster queries, SupplierID and the typed text come before
                    ' CurAcYear here.
                    TAPurOrderSelDetail.FillByItemCodeLike(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit18.Text, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires on every keystroke and on text set from code, so each change runs one database query
    ''' and refills the bound table.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            ' Same filter switch as in GotFocus above.
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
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
                        TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        ' Example: filter on, text "AB", category "Raw" gives
                        ' FillByFItemCodeLike(..., "AB", "Raw", "Purchase").
                        TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Purchase")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            DGVPOItems.Visible = True
            ' Clearing the box by backspacing goes back to the full PO item list for the supplier.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    TAPurOrderSelDetail.FillItemCode(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPurOrderSelDetail.FillByItemCodeLike(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit18.Text, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name lookup for the current bill line. It reads DataGridView1.CurrentRow.Index, so a current
    ''' row must exist when the box takes focus.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then

            ' Exactly one lookup grid is shown, and the other is hidden.
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False

            With DataGridView1

                If CSUseItemFilter = False Then
                    ' There are four cases: code cell blank or not, times name box blank or not.
                    ' Example: the row code is "X1" and the name box is empty, so
                    ' FillByItemCodeName runs with "X1".
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' With no code and no name typed, all item names for the company
                                ' and year are loaded.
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
                                ' The cell value is passed as it stands; the trimmed form is used
                                ' only in the test.
                                Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                Else
                    ' The filtered path keeps the same four cases, each adding ComboBoxEdit11.Text
                    ' and "Purchase".
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                ' The argument order is company, year, code, typed name, category,
                                ' then "Purchase".
                                TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If


            End With
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' In the PO path, ItemMaster is hidden and names come from the supplier's order lines.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                ' Same code-cell test as the direct path; a non-blank code restricts the names to
                ' that code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAPurOrderSelDetail.FillByItemName(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAPurOrderSelDetail.FillByItemNameLike(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAPurOrderSelDetail.FillByItemCodeName(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' Here the code and typed name come before CurAcYear, which is the
                            ' last argument.
                            TAPurOrderSelDetail.FillByItemCodeNameLike(EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

End Class
