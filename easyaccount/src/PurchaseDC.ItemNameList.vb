' When the item-name editor gets focus, the form picks which lookup grid to show and reloads its
' table from the database, based on the DC type chosen in ComboBoxEdit6. For "Direct DC" it shows
' the item-master grid and fills ItemMaster. For "DC for POs" it shows the PO-items grid and fills
' PurOrderSelDetail for the form's supplier. In each case the query is narrowed by the current
' grid row's item code when that cell isn't blank, and by the typed text through a "Like" query
' when the editor has text. All queries are scoped to MyCompanyID and CurAcYear, and database
' errors are shown in a message box instead of being raised.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports easyaccount.easyaccountDataSet
Imports easyaccount.easyaccountDataSet.PurchaseDCDataTable
Imports easyaccount.easyaccountDataSet.PurchaseDCDetailDataTable
Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every focus entry, so the lookup list is rebuilt from the current row and the
    ''' typed text each time. It reads DataGridView1.CurrentRow, so a current row must exist.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' The comparison is exact. Any other combo text, blank included, leaves both grids'
        ' visibility and contents unchanged.
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False
            With DataGridView1
                ' CSUseItemFilter picks between the plain item queries and the "F" queries, which
                ' also take "Purchase DC" twice as extra arguments.
                If CSUseItemFilter = False Then
                    ' A blank item code means no item is chosen on this row yet, so only the name
                    ' filter applies. Otherwise that code also restricts the list.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then

                        ' Whitespace-only text counts as empty and loads the unnarrowed list.
                        ' Non-empty text is passed to the Like query untrimmed.
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                ' The error is reported and swallowed, so the handler returns
                                ' normally and the grid shows whatever the table holds.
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

                    ' This uses the same four-way choice as the unfiltered branch, but calls the
                    ' filtered queries with the extra "Purchase DC" arguments.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then


                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else


                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If

                End If
            End With
        ElseIf ComboBoxEdit6.Text = "DC for POs" Then
            ' Visibility is the reverse of the Direct DC branch, so only the PO lookup grid is
            ' shown.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' PO lookups also pass Me.SupplierID, so only order lines for the
                            ' supplier currently set on the form are loaded. This branch doesn't
                            ' consult CSUseItemFilter.
                            Me.TAPurOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, Me.SupplierID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' Here the search text comes before CurAcYear, unlike the item-master
                            ' Like calls. Arguments are positional, so the order must match each
                            ' adapter method.
                            Me.TAPurOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, Me.SupplierID, TextEdit19.Text, CurAcYear)

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAPurOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, Me.SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' With both a row item code and typed text present, both narrow the PO
                            ' lines together with the supplier, company and year.
                            Me.TAPurOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, Me.SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub
End Class
