' Supports in-cell editing and item lookup for the purchase bill's item grid, DataGridView1.
' Separate DevExpress editors hold a cell's text while it is being edited. When the user leaves
' the cell, CellLeave copies the editor's text into that cell and hides the editor.
' LoadPurGridColsType sets the column widths, and shows freecol only when CSInvUseDealerOpt is on.
' The item-code editor (TextEdit18) and item-name editor (TextEdit19) make DGVItemMaster visible
' and refill EasyaccountDataSet.ItemMaster through TAItemMaster, choosing the query from
' CSUseItemFilter, from whether the editor is blank and, for names, from the row's item code.
Imports DevExpress.XtraEditors.Repository
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 1 to 8 are each paired with one editor, and a value is written only while that
    ''' editor is visible. A column whose editor was never shown keeps its cell value, and column 0
    ''' or any column past 8 is never touched. For example, leaving column 4 with ComboBoxEdit4
    ''' shown writes its text into cell (4, row) and then hides it.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    ' Hiding the editor right after the write means a later CellLeave on the same
                    ' column finds it invisible and cannot overwrite the cell again with stale
                    ' text.
                    TextEdit18.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                    TextEdit21.Visible = False
                End If
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                    TextEdit22.Visible = False
                End If
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                End If
            End If
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                    TextEdit23.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and it always returns Nothing. Callers
    ''' use it only for its effect on the column layout.
    ''' </summary>
    Private Function LoadPurGridColsType()
        ' The two layouts share the widths of the qty, unit, price, discount and amount columns.
        ' Turning the dealer option on narrows the code and name columns by 30 each (130+230
        ' becomes 100+200), which frees exactly the 60 given to freecol, so the total width stays
        ' 360 for those three columns.
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 100
                .Columns.Item("itemnamecol").Width = 200
                .Columns.Item("qtycol").Width = 75
                .Columns.Item("qtyunitcol").Width = 80
                .Columns.Item("freecol").Visible = True
                .Columns.Item("freecol").Width = 60
                .Columns.Item("pricecol").Width = 75
                .Columns.Item("priceunitcol").Width = 80
                .Columns.Item("discol").Width = 75
                .Columns.Item("amountcol").Width = 100
            End With
        Else
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 130
                .Columns.Item("itemnamecol").Width = 230
                .Columns.Item("qtycol").Width = 75
                .Columns.Item("qtyunitcol").Width = 80
                ' Only Visible is set here, so freecol keeps whatever width the dealer layout last
                ' gave it.
                .Columns.Item("freecol").Visible = False
                .Columns.Item("pricecol").Width = 75
                .Columns.Item("priceunitcol").Width = 80
                .Columns.Item("discol").Width = 75
                .Columns.Item("amountcol").Width = 100
            End With
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Chooses one of four ItemMaster queries: CSUseItemFilter picks the plain or the F variant,
    ''' and a blank editor loads every code while typed text uses the Like variant. The F variants
    ''' also pass ComboBoxEdit11.Text and the literal "Purchase".
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            ' Trim is applied only to this test. Text made only of spaces counts as blank, but the
            ' Like queries receive the untrimmed text.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)

                Catch ex As System.Exception
                    ' A failed fill only shows the exception message. The handler then returns
                    ' normally, and ItemMaster is left however the adapter left it.
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)

                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")

                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Purchase")

                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The body is the same as the GotFocus handler, so the list follows every keystroke. Each
    ''' change runs another database query, and any change to the query choice must be made in both
    ''' handlers to keep them alike.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)

                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)

                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Purchase")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the code lookup but searches by name, with a third choice: when the current row
    ''' already has an item code, the query is also narrowed by that code. This gives eight possible
    ''' queries. It reads DataGridView1.CurrentRow, so the grid must have a current row when the
    ''' editor gets focus.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then

                ' An empty item-code cell means no code has been chosen yet, so names are searched
                ' over all items rather than within one code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then

                        Try
                            Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' In the non-filter code-and-name queries the item code comes before
                            ' CurAcYear. In the filter variants below it comes after, so argument
                            ' order must be checked for each adapter method.
                            Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' Unlike the code lookup, this handler has no TextChanged counterpart
                            ' here, so the name list is refilled only when TextEdit19 gets focus.
                            Me.TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

End Class
