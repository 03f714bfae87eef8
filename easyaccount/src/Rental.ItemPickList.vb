' Refills the item pick-list whenever TextEdit19 gains focus. ComboBoxEdit10 decides which source
' is used: "Direct Bill" shows DGVItemMaster and fills the ItemMaster table through TAItemMaster,
' and "PO Bill" shows DGVPOItems and fills SalesOrderSelDetail for CustomerID. Within each mode,
' the query is picked by whether the current DataGridView1 row has an item code and whether
' TextEdit19 holds text. Each fill is scoped by MyCompanyID and CurAcYear, and each failure is
' shown in a message box rather than passed on.
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' The match is on exact text, so any other ComboBoxEdit10 value leaves both grids'
        ' visibility and contents unchanged.
        If Me.ComboBoxEdit10.Text = "Direct Bill" Then
            Me.DGVItemMaster.Visible = True
            Me.DGVPOItems.Visible = False
            With Me.DataGridView1
                ' When CSUseItemFilter is True, the F-prefixed queries are used, which also take
                ' ComboBoxEdit11.Text and the literal "Rental"; otherwise only the company and
                ' year narrow the list.
                If CSUseItemFilter = False Then
                    ' The current row's item code and TextEdit19 together pick one of four
                    ' queries. For example, a blank code with text "bolt" calls FillByItemNameLike
                    ' with "bolt", and code "A1" with an empty box calls FillByItemCodeName with
                    ' "A1".
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(Me.TextEdit19.Text) = "" Then
                            Try
                                ' Every fill below sits in its own Try, so a failed query only
                                ' shows its message, and focus still moves to TextEdit19 with the
                                ' table left as the failed fill left it.
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(Me.TextEdit19.Text) = "" Then
                            Try
                                ' Here the item code comes before CurAcYear, while the filtered
                                ' variants take CurAcYear first, so check each adapter's parameter
                                ' order when changing a call.
                                Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, Me.TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(Me.TextEdit19.Text) = "" Then
                            Try
                                ' The trailing "Rental" is passed as a fixed value in every
                                ' filtered call, next to the ComboBoxEdit11 text.
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit19.Text, Me.ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(Me.TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, Me.ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                ' This is the only Direct Bill call that passes the code, the
                                ' typed text and the filter value together.
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, Me.TextEdit19.Text, Me.ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        ElseIf Me.ComboBoxEdit10.Text = "PO Bill" Then
            ' PO Bill fills EasyaccountDataSet1 rather than EasyaccountDataSet, and each query
            ' here also takes CustomerID.
            Me.DGVPOItems.Visible = True
            Me.DGVItemMaster.Visible = False
            With Me.DataGridView1
                ' The same four-way choice as Direct Bill is made here, but CSUseItemFilter is not
                ' consulted, so ComboBoxEdit11 has no effect in this mode.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(Me.TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, Me.TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(Me.TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' CustomerID comes before the item code and the typed text, matching
                            ' the order used in the FillByItemCodeName call above.
                            Me.TASalesOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, Me.TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

End Class
