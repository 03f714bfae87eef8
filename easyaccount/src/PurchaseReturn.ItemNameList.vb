' When the TextEdit19 box gains focus, one of two lookup grids is made visible and filled with
' candidate items. If DGVBills has no rows, DGVItemMaster is shown and the ItemMaster table is
' filled through TAItemMaster. Otherwise DGVPurBillDetail is shown and PurBillDetail is filled for
' the current SupplierID. The query is chosen by three tests: the CSUseItemFilter flag, whether
' the current DataGridView1 row has an item code, and whether the box holds text. Every fill is
' wrapped so that a failure only shows its message.
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

#Region "variable and queries Declaration"
#End Region

#Region "Search In Purchase Return DatagridView Without Any Function because Opening Script Not Provide A Function in this form for this TextBox"
    ''' <summary>
    ''' Runs on every focus gain, so the list is reloaded from the database each time the box is
    ''' entered, reflecting the current row and the typed text at that moment.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' A bill row count of zero selects the item master as the source, and any loaded bill
        ' switches to that supplier's bill details.
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True
            With DataGridView1
                ' The filtered branch calls the F-prefixed queries, which add ComboBoxEdit12.Text
                ' and the fixed string "Purchase Return" to the company and year arguments.
                If CSUseItemFilter = False Then
                    ' Trim makes a code of only spaces count as empty, so a row whose code cell
                    ' holds "  " is listed by name alone, not by code.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Blank box and no code: FillByItemName takes only the company and
                                ' year, so it has no code or text to narrow the list.
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                ' Non-blank box selects the Like query, which receives
                                ' TextEdit19.Text untrimmed, so leading or trailing spaces typed
                                ' by the user reach the query.
                                TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' The code cell's value is passed as stored, while the emptiness
                                ' test above used its trimmed form.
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
                ElseIf CSUseItemFilter = True Then
                    ' Same four-way choice as the unfiltered branch: code empty or present, box
                    ' blank or filled.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Argument order differs from FillByItemCodeName: here the year
                                ' comes before the item code.
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        Else
            ' This branch ignores CSUseItemFilter, and every query adds SupplierID after the
            ' company and year.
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
                            ' Typed text without a code searches this supplier's bill details by
                            ' the text.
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
                            ' Both the code and the text are passed, combining the two conditions
                            ' used by the branches above.
                            TAPurBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            ' As in every branch, an error is only shown in a message box, and the
                            ' handler then ends without retrying.
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub
#End Region

End Class
