' Handles the item-description and price entry panels of a sales quote grid, plus focus movement
' and row ordering. While purchase-based descriptions are enabled, typing in the description box
' refills a suggestion grid from purchase bill details for the current line's item. Enter or Tab
' in either the box or the grid writes the chosen description and quantity into the current quote
' line, then closes the panel. The two Enter/Tab handlers share the same duplicate check and close
' steps, so changes to one need the same change in the other. The date fields chain focus into the
' quote grid, and three buttons add or reorder adjustment rows in DataGridView2.
Imports DevExpress.XtraEditors

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        ' Up or Down hands focus to the suggestion grid only when it has rows to move through;
        ' otherwise focus stays in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If UseSalesDescFrPurchase = True Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    DGVPurBillDetailDesc.Focus()
                Else
                    TextEdit29.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only when the feature is on and a suggestion exists does the selected purchase
            ' description replace whatever was typed.
            If UseSalesDescFrPurchase = True AndAlso DGVPurBillDetailDesc.RowCount > 0 Then
                With DGVPurBillDetailDesc
                    TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
                    ' The duplicate check runs only when the grid holds more than one line.
                    If DataGridView1.RowCount > 1 Then
                        For i As Integer = 0 To DataGridView1.RowCount - 1
                            ' Skips the current line itself, since it would always equal its own
                            ' column 20 value.
                            If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                ' Column 20 of each other line is compared with column 20 of the
                                ' current line. On the first match the user is warned in three
                                ' ways and the current line's column 20 is blanked. The handler
                                ' then exits before the quantity copy and the panel-closing steps,
                                ' so the panel stays open for a new choice.
                                If DataGridView1.Item(20, i).Value = DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit29.Text = ""
                                    TextEdit29.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' A zero or negative purchase quantity leaves the quote line's existing
                    ' quantity untouched.
                    If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            ' Runs in every Enter/Tab case, so with the feature off or an empty suggestion list,
            ' the typed text becomes the line's description.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            ' Moves editing on to the quantity cell of the same line before the panel and
            ' suggestion grid are hidden.
            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        ' Each keystroke is replaced by whatever character TCase returns for it, given the text
        ' typed so far.
        e.KeyChar = TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    Private Sub TextEdit29_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.TextChanged
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            ' Blank or whitespace-only text loads every purchase description for the current
            ' line's item. Other text loads only the matching ones. Both queries are limited to
            ' MyCompanyID.
            If Trim(TextEdit29.Text) = "" Then
                Try
                    ' Fill errors are reported in a message box instead of being raised, so typing
                    ' can continue.
                    TAPurBillAllDetail.FillByItemDesc(Me.EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(Me.EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Enter/Tab branch of TextEdit29_KeyDown for when the user picks straight from the
    ''' suggestion grid, with the same duplicate check, quantity copy and panel closing.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True AndAlso DGVPurBillDetailDesc.RowCount > 0 Then
                With DGVPurBillDetailDesc
                    TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
                    If DataGridView1.RowCount > 1 Then
                        For i As Integer = 0 To DataGridView1.RowCount - 1
                            If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                If DataGridView1.Item(20, i).Value = DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit29.Text = ""
                                    TextEdit29.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Anything non-numeric, zero or negative is rejected. The box is reset to 0.00 and
            ' keeps focus.
            If Not IsNumeric(TextEdit30.Text) OrElse Val(TextEdit30.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PRICE INCLUDE TAX..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PRICE INCLUDE TAX..!!", "PRICE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Text = "0.00"
                TextEdit30.Focus()
                Exit Sub
            Else
                With DataGridView1
                    ' Removes the current line's VAT from a tax-inclusive price: price / (100 +
                    ' VAT%) * 100. For example, 118 with VAT 18 gives 118 / 118 * 100 = 100.00 in
                    ' TextEdit22. FormatNumber formats the result as text with two decimal places.
                    TextEdit22.Text = FormatNumber(CDec(TextEdit30.Text) / (100 + CDec(.Item("vatpercol", .CurrentRow.Index).Value)) * 100)
                End With
            End If
            ' After a valid price the panel is hidden and focus moves to TextEdit22 so the net
            ' price can be checked or edited.
            Timer1.Enabled = True
            ToolStripStatusLabel1.Visible = False
            GroupControl12.Visible = False
            TextEdit22.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Dim LE18 As LedList
        ' A negative index means nothing is selected, so BankID keeps its previous value.
        If ComboBoxEdit18.SelectedIndex < 0 Then Exit Sub
        ' Items in this combo are expected to be LedList objects, and the selected one's ItemData
        ' becomes BankID.
        LE18 = CType(ComboBoxEdit18.Properties.Items(ComboBoxEdit18.SelectedIndex), LedList)
        BankID = LE18.ItemData
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit11.Validating
        ' A blank or whitespace-only entry cancels validation, which keeps focus in this combo
        ' until something is chosen.
        If Trim(ComboBoxEdit11.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit11.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit19.Focus()
        End If
    End Sub

    Private Sub DateEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        ' If the whole date is selected, the selection is collapsed before the key is handled, so
        ' a keystroke does not overwrite the entire date.
        If DateEdit6.SelectionLength = DateEdit6.Text.Length Then DateEdit6.SelectionLength = 0
        ' DateEdit2 leads to DateEdit3 and then to DateEdit6, and Enter or Tab here finishes the
        ' chain by moving into the quote grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty grid gets a first line with olditemidcol set to 0 and a serial number in
            ' column 0. The serial is the current row index plus 1, which is 1 for the new row.
            If DataGridView1.RowCount = 0 Then
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Item("olditemidcol", 0).Value = 0
                Me.DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
            End If
            ' Editing always starts at column 1 of the first line, even when the grid already had
            ' lines.
            DataGridView1.CurrentCell = DataGridView1(1, 0)
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit3.Focus()
        End If
    End Sub

    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        If DateEdit3.SelectionLength = DateEdit3.Text.Length Then DateEdit3.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit6.Focus()
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        Dim cR As Integer
        Dim R As DataGridViewRow
        With Me.DataGridView2
            ' Moves the current adjustment row down by one. The last row is excluded, so a row
            ' never moves past the end. For example, with three rows and row 1 current, the row is
            ' removed and reinserted at index 2.
            If .CurrentRow.Index >= 0 And .CurrentRow.Index < .RowCount - 1 And .RowCount > 1 Then
                cR = Me.DataGridView2.CurrentCell.RowIndex
                R = Me.DataGridView2.CurrentRow
                Me.DataGridView2.Rows.Remove(R)
                Me.DataGridView2.Rows.Insert(cR + 1, R)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With Me.DataGridView2
            ' With no rows a blank one is appended. Otherwise a blank row is inserted at the
            ' current position, which pushes the current row down by one.
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = Me.DataGridView2("addlesscol", 0)
            Else
                .Rows.Insert(.CurrentRow.Index, 1)
                ' The code treats the inserted row as sitting one above the current row after the
                ' insert, and places the cursor in its addlesscol cell.
                .CurrentCell = Me.DataGridView2("addlesscol", .CurrentRow.Index - 1)
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Dim cR As Integer
        Dim R As DataGridViewRow
        With Me.DataGridView2
            ' Moves the current adjustment row up by one. The first row is excluded, so index 0
            ' never moves. For example, row 2 is removed and reinserted at index 1.
            If .CurrentRow.Index >= 1 And .RowCount > 1 Then
                cR = Me.DataGridView2.CurrentCell.RowIndex
                R = Me.DataGridView2.CurrentRow
                Me.DataGridView2.Rows.Remove(R)
                Me.DataGridView2.Rows.Insert(cR - 1, R)
            End If
        End With
    End Sub

End Class
