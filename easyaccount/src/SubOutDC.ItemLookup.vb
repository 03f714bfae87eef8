' Provides the item lookups for the sub-out DC form. The mode text in ComboBoxEdit6 decides what
' is loaded. "Direct DC" fills the ItemMaster table for GeneralSetting.MyCompanyID and CurAcYear
' and shows DGVAllItemMaster at a fixed spot. "Order DC" fills SubOrderSubItem, also keyed on
' ContractorID, and shows DGVItemMaster. TextEdit18 searches by item code, and TextEdit19 searches
' by item name, narrowed to the code already in DataGridView1's current row when that cell holds
' one. Every fill error is caught and shown in a message box rather than raised.
Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the grid for the current mode and reloads it from the code box. Blank or
    ''' whitespace-only text loads the full list. Any other text goes to the Like query exactly as
    ''' typed, without trimming. Mode text other than the two handled values changes nothing.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVAllItemMaster.Location = New Point(437, 4)
            DGVAllItemMaster.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' The list is ordered by item code and filtered only by company and accounting
                    ' year.
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            DGVItemMaster.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' The sub-order queries take ContractorID as well, so the contractor must be
                    ' set before this box gets focus.
                    Me.TASubOrderSubItem.FillByItemCode(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderSubItem.FillByItemCodeLike(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Repeats the focus lookup on every change, so the grid narrows as the user types. For
    ''' example, typing "A" and then "AB" runs two Like queries. In Direct DC mode the grid is moved
    ''' but not made visible, so it shows only if GotFocus already made it visible.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVAllItemMaster.Location = New Point(437, 4)
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            DGVItemMaster.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASubOrderSubItem.FillByItemCode(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderSubItem.FillByItemCodeLike(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name lookup with four queries per mode: the full name list, a name Like search, all items
    ''' for the current row's code, and a Like search within that code.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVAllItemMaster.Visible = True
            DGVAllItemMaster.Location = New Point(437, 4)
            With DataGridView1
                ' Reads DataGridView1's current row outside any Try, so a current row must exist
                ' when this box gets focus. A blank code cell falls back to the name-only queries.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' For ItemMaster the item code argument comes before CurAcYear, which
                            ' is the reverse of the SubOrderSubItem calls below.
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, Trim(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Else
                        Try
                            ' The trimmed code from the current row and the untrimmed typed text
                            ' both go to the query.
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, Trim(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            End With
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            DGVItemMaster.Visible = True
            With DataGridView1
                ' Same branching as Direct DC, but every SubOrderSubItem query is also keyed on
                ' ContractorID.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASubOrderSubItem.FillByItemName(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASubOrderSubItem.FillByItemNameLike(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' The raw cell value is passed here, not a trimmed string.
                            Me.TASubOrderSubItem.FillByItemCodeName(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' The arguments are the code, then the typed name text, both after
                            ' ContractorID.
                            Me.TASubOrderSubItem.FillByItemCodeNameLike(Me.EasyaccountDataSet1.SubOrderSubItem, GeneralSetting.MyCompanyID, CurAcYear, ContractorID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub
End Class
