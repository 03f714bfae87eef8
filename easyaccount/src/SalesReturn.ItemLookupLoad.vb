' Loads the list a user picks items from when entering a sales return line, refreshing it each
' time TextEdit19 gains focus. The source depends on form state: with no rows in DGVBills, or with
' bills present and ISSalesReturnAllItems set, rows come from the item master into
' EasyaccountDataSet.ItemMaster and DGVItemMaster is shown. With bills present and
' ISSalesReturnAllItems false, rows come from the customer's sales bill lines into
' EasyaccountDataSet1.SalesBillDetail and DGVSalesBillDetail is shown. Within each source, the
' query is chosen from the item code in the current row of DataGridView1 and the text typed in
' TextEdit19.
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each path runs exactly one fill query, and each query is scoped by MyCompanyID and
    ''' CurAcYear. Every query is wrapped in its own Try, so a failed load only shows the exception
    ''' message and the handler returns normally.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' An empty DGVBills means there are no bills to restrict to, so the lookup falls back to
        ' the whole item master.
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True
            With DataGridView1
                ' CSUseItemFilter, when set, switches to the FillByF... queries, which also
                ' receive ComboBoxEdit11.Text and the literal "Sales Return". When it is not set,
                ' the plain item master queries are used.
                If Not CSUseItemFilter Then
                    ' A blank item code in the current row gives a name-only query. A non-blank
                    ' code is passed to the query as well.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        ' Blank text loads without a name pattern, while typed text selects the
                        ' ...Like variant. For example, code "" with text "bo" calls
                        ' FillByItemNameLike with "bo".
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                ' The message is shown and swallowed, so focus still lands in
                                ' TextEdit19 after a failed load.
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
                                ' In the unfiltered item master queries the item code comes before
                                ' CurAcYear. In the FillByF... queries it comes after CurAcYear,
                                ' so argument order must be kept per query.
                                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else
                            Try
                                ' This case has both a code and typed text, for example code "A1"
                                ' with text "bo". Both are passed here, after CurAcYear as the
                                ' last argument.
                                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try


                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Same blank-code and blank-text branching as above, but every
                                ' call ends with ComboBoxEdit11.Text and "Sales Return".
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        Else
                            Try
                                ' The typed text goes before the ComboBoxEdit11.Text and "Sales
                                ' Return" arguments.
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
                                ' This is the filtered case with both a code and typed text. The
                                ' argument order is code, text, ComboBoxEdit11.Text, then "Sales
                                ' Return".
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Sales Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try

                        End If
                    End If
                End If
            End With
        Else
            ' With bills present, items are limited to lines already sold unless
            ' ISSalesReturnAllItems allows any item.
            If Not ISSalesReturnAllItems Then
                DGVSalesBillDetail.Visible = True
                With DataGridView1
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Every SalesBillDetail query takes CustomerID right after the
                                ' target table, so only that customer's bill lines are listed.
                                ' These results fill EasyaccountDataSet1, not EasyaccountDataSet.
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
                                ' Here the item code is passed last, after CurAcYear, unlike the
                                ' item master code queries.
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
                End With
            Else
                ' This all-items path repeats the unfiltered item master branching and does not
                ' consult CSUseItemFilter. The filtered queries are therefore reached only when
                ' DGVBills is empty.
                DGVItemMaster.Visible = True
                With DataGridView1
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
                                ' Same call as the earlier unfiltered code-and-text lookup.
                                ' Changes to one copy of that branch need to be mirrored in the
                                ' other.
                                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try


                        End If
                    End If
                End With
            End If
        End If
    End Sub
End Class
