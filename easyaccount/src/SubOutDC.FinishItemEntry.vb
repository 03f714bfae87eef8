' Handles keyboard and focus events for the finished-item part of a subcontract delivery challan
' form, which works in one of two modes chosen in ComboBoxEdit6. In "Direct DC" mode the item is
' picked from the item master list, then quantity, unit and process are typed in. In "Order DC"
' mode the item is picked from the sub-order finish items of the current ContractorID, and all its
' fields come from that order row and are locked. Label1 holds the order id (0 in direct mode),
' Label2 the item id, and TextEdit21 the item code. Both modes end by moving focus into
' DataGridView1, whose first row is created with default values if the grid is empty.
Imports System.Data.SqlClient
Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        ' Enter or Tab checks the number in TextEdit16: a negative value such as "-5" is reset to
        ' 0 and focus stays here; otherwise focus moves to the qtycol cell of the grid's current
        ' row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit16.Text) < 0 Then
                TextEdit16.Text = 0
                TextEdit16.Focus()
            Else
                DataGridView1.CurrentCell = DataGridView1("qtycol", DataGridView1.CurrentRow.Index)
            End If
        End If
    End Sub

    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        If ComboBoxEdit6.Text = "Direct DC" Then
            ' Moves the item master lookup grid to a fixed spot on the form before showing it;
            ' only this direct branch moves a grid.
            DGVAllItemMaster.Location = New Point(437, 188)

            DGVAllItemMaster.Visible = True
            ' A blank field loads the full list for the company and accounting year; any text
            ' loads only names matching it. A load error is shown in a message box and the grid
            ' stays visible.
            If Trim(TextEdit22.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            DGVSubOrderFinishItem.Visible = True
            If Trim(TextEdit22.Text) = "" Then
                Try
                    ' The order list is also filtered by ContractorID, so it is meant to be loaded
                    ' after a contractor has been chosen.
                    Me.TASubOrderFinishItem.FillBySubOrdItemName(EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillBySubOrdItemNameLike(EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID, TextEdit22.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        ' Up and Down move focus into the lookup grid of the challan type and set AllItemGridIDX
        ' to 1, but only when that grid has rows. Otherwise focus stays in this field.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Any challan type other than "Direct DC", including an empty one, selects the
            ' sub-order grid.
            Dim LookupGrid As DataGridView = If(ComboBoxEdit6.Text = "Direct DC", DGVAllItemMaster, DGVSubOrderFinishItem)
            If LookupGrid.RowCount > 0 Then
                LookupGrid.Focus()
                AllItemGridIDX = 1
            Else
                TextEdit22.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit6.Text = "Direct DC" Then

                If DGVAllItemMaster.RowCount > 0 Then
                    ' Setting TextEdit22.Text raises TextChanged, which reloads DGVAllItemMaster
                    ' filtered by the chosen name before the next lines read its current row.
                    TextEdit22.Text = DGVAllItemMaster.Item("itemnamecol2", DGVAllItemMaster.CurrentRow.Index).Value
                    TextEdit21.Text = DGVAllItemMaster.Item("itemcodecol2", DGVAllItemMaster.CurrentRow.Index).Value

                    TextEdit17.Enabled = True
                    ComboBoxEdit9.Enabled = True
                    ComboBoxEdit10.Enabled = True

                    ' Direct entries have no order, so 0 is stored where Order DC stores the order
                    ' id.
                    Label1.Text = 0
                    Label2.Text = DGVAllItemMaster.Item("itemidcol2", DGVAllItemMaster.CurrentRow.Index).Value
                    ' Opens its own connection using the MyConnectionString app setting; the Using
                    ' block closes it on every path, including the Exit Sub below.
                    Dim RPConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using con As New SqlClient.SqlConnection(RPConnectionString)
                        con.Open()
                        ' The row is found only if id, code, name and company all match the values
                        ' just copied from the grid, so a grid row that no longer matches the item
                        ' master takes the error branch.
                        Dim sql As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim cmd As New SqlCommand(sql, con)
                        cmd.Parameters.AddWithValue("@itemid", Label2.Text)
                        cmd.Parameters.AddWithValue("@itemcode", TextEdit21.Text)
                        cmd.Parameters.AddWithValue("@itemname", TextEdit22.Text)
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim sdr As SqlDataReader = cmd.ExecuteReader
                        If sdr.HasRows Then
                            ' Only the first matching row is read.
                            sdr.Read()
                            ' A Multiple unit type offers both the main and inner units and
                            ' defaults to the main unit. A Single type offers its one unit. Any
                            ' other value leaves the unit list empty.
                            ComboBoxEdit9.Properties.Items.Clear()
                            If sdr.Item("Unittype") = "Multiple" Then
                                ComboBoxEdit9.Properties.Items.Add(sdr.Item("mainunit"))
                                ComboBoxEdit9.Properties.Items.Add(sdr.Item("innerunit"))
                                ComboBoxEdit9.Text = sdr.Item("mainunit")
                            ElseIf sdr.Item("unittype") = "Single" Then
                                ComboBoxEdit9.Properties.Items.Add(sdr.Item("unit"))
                                ComboBoxEdit9.Text = sdr.Item("unit")
                            End If
                            ' Both quantity fields, TextEdit17 and TextEdit12, get the same edit
                            ' mask, built by TextMask from the item's decimal column.
                            TextEdit17.Properties.Mask.EditMask = TextMask(sdr.Item("decimal"))
                            TextEdit12.Properties.Mask.EditMask = TextMask(sdr.Item("decimal"))

                        Else
                            ' When no master row matches, focus goes back to the item name cell of
                            ' the grid's current row (if it has one), the status message is
                            ' cleared, and the handler leaves while the lookup grid is still
                            ' visible.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End Using
                    ' After a good pick, focus moves to the quantity field and the lookup grid is
                    ' hidden.
                    TextEdit17.Focus()
                    DGVAllItemMaster.Visible = False

                    ToolStripStatusLabel1.Visible = False
                    Timer1.Enabled = False
                Else
                    ' An empty lookup list blocks the pick: the status text is set and Timer1
                    ' started, and both are cleared again after a later good pick.
                    ToolStripStatusLabel1.Text = "Please Select JOB WORK ITEM..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select JOB WORK ITEM..!!", "JOB WORK ITEM..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit22.Focus()
                End If

            ElseIf ComboBoxEdit6.Text = "Order DC" Then
                If DGVSubOrderFinishItem.RowCount > 0 Then
                    ' Every field is copied from the selected order row (order number, date, ids,
                    ' code, quantity, unit and process), so the user types none of them in this
                    ' mode.
                    TextEdit22.Text = DGVSubOrderFinishItem.Item("jobworkitemcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    LabelControl17.Text = DGVSubOrderFinishItem.Item("ordernocol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    ' The order date is shown using the CSDateFormat format string.
                    LabelControl28.Text = Format(DGVSubOrderFinishItem.Item("orderdatecol2", DGVSubOrderFinishItem.CurrentRow.Index).Value, CSDateFormat)
                    Label1.Text = DGVSubOrderFinishItem.Item("orderidcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    Label2.Text = DGVSubOrderFinishItem.Item("jobworkitemidcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    TextEdit21.Text = DGVSubOrderFinishItem.Item("jobworkitemcodecol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    TextEdit17.Text = DGVSubOrderFinishItem.Item("qtycol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    ComboBoxEdit9.Text = DGVSubOrderFinishItem.Item("qtyunitcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
                    ComboBoxEdit10.Text = DGVSubOrderFinishItem.Item("processcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value

                    ' The copied code, quantity, unit and process fields are disabled so they keep
                    ' the values from the order.
                    TextEdit21.Enabled = False
                    TextEdit17.Enabled = False
                    ComboBoxEdit9.Enabled = False
                    ComboBoxEdit10.Enabled = False
                    ' An empty grid gets one row: its first column is set from the current row
                    ' index plus one, and its godown id, lot number and old item id are set to 0
                    ' with an empty godown name. ComboBoxEdit10_KeyDown sets the same defaults, so
                    ' the two should be kept the same.
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        DataGridView1(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                        DataGridView1.Item("godidcol", 0).Value = 0
                        DataGridView1.Item("godnamecol", 0).Value = ""
                        DataGridView1.Item("lotnocol", 0).Value = 0
                        DataGridView1.Item("olditemidcol", 0).Value = 0
                    End If
                    ' Focus always goes to column 1 of the first row, whichever row was current
                    ' before.
                    DataGridView1.CurrentCell = DataGridView1(1, 0)
                    DGVSubOrderFinishItem.Visible = False
                    ' SetSubOrderSelectedState is called only after an order row has been applied.
                    SetSubOrderSelectedState()

                    ToolStripStatusLabel1.Visible = False
                    Timer1.Enabled = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select JOB WORK ITEM..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select JOB WORK ITEM..!!", "JOB WORK ITEM..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit22.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' Shows the party lookup limited to parties of type "Contractor". A blank field loads all
        ' of them; otherwise only matching names are loaded.
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ' The Like query takes the typed text before the party type, while FillByPartyName
                ' has no text argument, so the argument order differs between the two calls.
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit1.Text, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the
        ' field's current text; TextEdit22 and ComboBoxEdit10 are handled the same way.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Opens the challan type drop-down as soon as the field gets focus.
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Moving to the item name field raises its GotFocus, which shows and loads the lookup
            ' grid for the chosen type.
            TextEdit22.Focus()
        End If
    End Sub

    Private Sub TextEdit22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit22.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit22.Text)
    End Sub

    Private Sub TextEdit22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit22.TextChanged
        ' Reloads the lookup the same way as on focus, so each edit, including the text set after
        ' a pick, reloads and shows the list again. Unlike the focus handler, it does not move the
        ' direct grid.
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVAllItemMaster.Visible = True
            If Trim(TextEdit22.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            DGVSubOrderFinishItem.Visible = True
            If Trim(TextEdit22.Text) = "" Then
                Try
                    Me.TASubOrderFinishItem.FillBySubOrdItemName(EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASubOrderFinishItem.FillBySubOrdItemNameLike(EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID, TextEdit22.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank process name keeps focus here with a message, so a direct entry cannot reach
            ' the grid without a process.
            If Trim(ComboBoxEdit10.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type PROCESS NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type PROCESS NAME..!!", "PROCESS NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ComboBoxEdit10.Focus()
                Exit Sub
            End If

            ' Creates the first grid row with the same defaults used after an Order DC pick, then
            ' puts focus on column 1 of the first row and clears the status message.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add()
                DataGridView1(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                DataGridView1.Item("godidcol", 0).Value = 0
                DataGridView1.Item("godnamecol", 0).Value = ""
                DataGridView1.Item("lotnocol", 0).Value = 0
                DataGridView1.Item("olditemidcol", 0).Value = 0
            End If
            DataGridView1.CurrentCell = DataGridView1(1, 0)

            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit10.Text)
    End Sub

End Class
