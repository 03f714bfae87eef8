' Fills an item pick-list each time the item-name box gains focus on the sales delivery form. The
' DC type in ComboBoxEdit6 decides which grid is shown and which table adapter is queried. "Direct
' DC" draws from the item master, and "PO DC" draws from sales order detail rows scoped to
' CustomerID. Within each branch, two tests choose among four queries: whether the current
' DataGridView1 row already has an item code, and whether TextEdit19 holds typed text for the Like
' variants. Every query is scoped by MyCompanyID and CurAcYear.
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The list is requeried on every focus gain rather than cached. Any DC type other than the two
    ''' handled leaves both grids' visibility and contents unchanged.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit6.Text = "Direct DC" Then
            ' Only one of the two pick-list grids is visible at a time, matching the adapter
            ' filled below.
            DGVItemMaster.Visible = True
            DGVSalesItems.Visible = False
            With DataGridView1
                ' When CSUseItemFilter is False the plain FillBy queries are used; otherwise the
                ' FItem variants run with two extra "Sales DC" arguments.
                If CSUseItemFilter = False Then

                    ' A blank item code on the current line means the list is searched by name
                    ' alone, while a code already entered narrows it to that code. Trim treats a
                    ' cell of spaces as blank, so "  " becomes "" and takes the name-only path.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        ' An empty box loads every name for the company and year, while typed text
                        ' is handed to the Like query exactly as entered, untrimmed.
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)

                            Catch ex As Exception
                                ' Failures are only reported, so the ItemMaster table keeps
                                ' whatever rows it held before the call.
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
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' The same "Sales DC" literal is passed for both trailing
                                ' parameters of every filtered query.
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales DC", "Sales DC")

                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Here the item code follows CurAcYear, whereas FillByItemCodeName
                                ' above takes it before CurAcYear, so keep each call's own
                                ' argument order when editing.
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    End If
                End If
            End With

        ElseIf ComboBoxEdit6.Text = "PO DC" Then
            ' Sales order detail rows are restricted to CustomerID, so this list depends on the
            ' customer already chosen on the form.
            DGVSalesItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1


                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' Results go into EasyaccountDataSet1, a separate dataset from the
                            ' EasyaccountDataSet that holds the item master.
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
                            ' No filter flag applies in this branch, so only the code and name
                            ' tests choose among the four queries.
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

                End If 'End of grid is null or blank
            End With

        End If
    End Sub


End Class
