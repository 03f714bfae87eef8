' Lets the user pick an item code and then rewrite purchase, sales or MRP prices for the rows of
' the DGVItemMaster grid, one row at a time or all at once. Text typed in TextEdit4 filters
' ItemMasterDataGridView through TAItemMaster; Enter or Tab copies the chosen code back, calls
' DataLoad and moves focus to RadioGroup1. RadioGroup1's selected index decides which input box
' gets focus next, and each box's TextChanged handler rewrites one price column on every row,
' either as a percentage of another column or as a fixed value. Before every bulk rewrite
' TextEdit1, TextEdit2, TextEdit7 and ComboBoxEdit1–3 are hidden and the current cell is cleared.
' TextEdit5 and TextEdit7 write single cells and step the current cell forward, and TextEdit20
' evaluates a formula into the editor chosen by FormulaCalcFrom.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Public Class ChProSerPrice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up or Down moves focus into the suggestion list only when it has rows. Enter or Tab accepts
    ''' the current list row; with an empty list the user is prompted and the text is cleared so the
    ''' search starts over.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterDataGridView.RowCount > 0 Then
                With ItemMasterDataGridView
                    TextEdit4.Text = .Item("itemcodecol1", .CurrentRow.Index).Value
                    DataLoad()
                    RadioGroup1.Focus()
                    ' Turning Timer1 off and hiding the status label undoes the prompt state that
                    ' the empty-list branch sets up.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ItemMasterDataGridView.Visible = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Type/Select ITEM CODE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type/Select ITEM CODE..!!", "ITEM CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit4.Text = ""
                TextEdit4.Focus()
            End If
        End If
    End Sub
    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Each typed character is replaced by what TCase returns for it together with the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub
    ''' <summary>
    ''' Every edit shows the list again and refills it for MyCompanyID. Blank text loads the
    ''' unfiltered group list, and any other text uses the Like query with the typed text.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        ItemMasterDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                TAItemMaster.FillGrpItemCode(EasyaccountDataSet1.ItemMaster, MyCompanyID)
            Catch ex As Exception
                ' Fill errors are only shown in a message box and are not rethrown, so typing can
                ' continue.
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillGrpItemCodeLike(EasyaccountDataSet1.ItemMaster, MyCompanyID, TextEdit4.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Setting index 1 means Enter or Tab on RadioGroup2 sends focus back to TextEdit4.
            RadioGroup2.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Val turns non-numeric text into 0, so such text counts as zero here. A negative value such
    ''' as "-5" skips the whole block and leaves the grid unchanged.
    ''' </summary>
    Private Sub TextEdit3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.TextChanged
        If Val(TextEdit3.Text) >= 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                ComboBoxEdit3.Visible = False
                TextEdit7.Visible = False
                ' Index 0 rewrites purchase, 1 sales and 2 MRP. Each price is computed from its
                ' "old" column, not from the current one, so changes do not compound. Typing "1"
                ' and then "10" gives old × 1.10, not old × 1.01 × 1.10.
                If RadioGroup1.SelectedIndex = 0 Then
                    For i = 0 To .RowCount - 1
                        If Val(TextEdit3.Text) > 0 Then

                            ' Example: an old purchase price of 200 with "10" gives 200 / 100 ×
                            ' 110 = 220. FormatNumber stores it as the string "220.00".
                            .Item("purpricecol", i).Value = FormatNumber(CDec((.Item("oldpurpricecol", i).Value / 100) * (100 + Val(TextEdit3.Text))), 2)

                        Else
                            ' A zero percentage restores the stored old price, so clearing the box
                            ' undoes the markup.
                            .Item("purpricecol", i).Value = FormatNumber(CDec(.Item("oldpurpricecol", i).Value), 2)
                        End If
                    Next
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    For i = 0 To .RowCount - 1
                        If Val(TextEdit3.Text) > 0 Then

                            .Item("salespricecol", i).Value = FormatNumber(CDec((.Item("oldsalespricecol", i).Value / 100) * (100 + Val(TextEdit3.Text))), 2)

                        Else
                            .Item("salespricecol", i).Value = FormatNumber(CDec(.Item("oldsalespricecol", i).Value), 2)
                        End If
                    Next
                ElseIf RadioGroup1.SelectedIndex = 2 Then
                    For i = 0 To .RowCount - 1
                        If Val(TextEdit3.Text) > 0 Then
                            .Item("mrppricecol", i).Value = FormatNumber(CDec((.Item("oldmrppricecol", i).Value / 100) * (100 + Val(TextEdit3.Text))), 2)

                        Else
                            .Item("mrppricecol", i).Value = FormatNumber(CDec(.Item("oldmrppricecol", i).Value), 2)
                        End If
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    ''' <summary>
    ''' Index 0 goes to SimpleButton3, 1 back to the item code box, and 2 to the TextEdit12 popup.
    ''' </summary>
    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup2.SelectedIndex = 0 Then
                SimpleButton3.Focus()
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                TextEdit4.Focus()
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                TextEdit12.Focus()
            End If
        End If
    End Sub
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        ' Same accept path as TextEdit4's Enter/Tab branch. The CurrentRow check keeps the code
        ' lookup from running when no row is selected.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            With ItemMasterDataGridView
                TextEdit4.Text = .Item("itemcodecol1", .CurrentRow.Index).Value
                DataLoad()
                RadioGroup1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ItemMasterDataGridView.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Indexes 0–2 share the percentage box TextEdit3. Index 3 marks up sales from purchase, 4
    ''' marks up MRP from sales, 5 discounts sales from MRP, and 6 starts the fixed-value chain
    ''' TextEdit9 → TextEdit10 → TextEdit11.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup1.SelectedIndex = 0 Or RadioGroup1.SelectedIndex = 1 Or RadioGroup1.SelectedIndex = 2 Then
                TextEdit3.Focus()
            ElseIf RadioGroup1.SelectedIndex = 3 Then
                TextEdit6.Focus()
            ElseIf RadioGroup1.SelectedIndex = 4 Then
                TextEdit8.Focus()
            ElseIf RadioGroup1.SelectedIndex = 5 Then
                TextEdit13.Focus()
            ElseIf RadioGroup1.SelectedIndex = 6 Then
                TextEdit9.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The menu item reuses ToolStripButton8's Click handler instead of repeating its logic.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton8.PerformClick()
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Negative or non-numeric input resets the box to "0.00" and writes nothing, so the
            ' current cell stays where it is.
            If Val(TextEdit5.Text) < 0 OrElse Not IsNumeric(TextEdit5.Text) Then
                TextEdit5.Text = "0.00"
            Else
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                With DGVItemMaster
                    .Item("itemdiscol", .CurrentRow.Index).Value = FormatNumber(TextEdit5.Text, 2)
                    ' On the last row editing ends: the editor hides, GroupControl2 appears and
                    ' SimpleButton1 gets focus. On other rows the current cell moves to the next
                    ' row's purchase price, so entry goes row by row.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        TextEdit5.Visible = False
                        GroupControl2.Visible = True
                        SimpleButton1.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = .Item("purpricecol", .CurrentRow.Index + 1)
                    End If

                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero, negative or non-numeric input leaves the sales prices unchanged.
    ''' </summary>
    Private Sub TextEdit6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.TextChanged
        If Val(TextEdit6.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                ComboBoxEdit3.Visible = False
                TextEdit7.Visible = False
                If RadioGroup1.SelectedIndex = 3 Then
                    For i = 0 To .RowCount - 1
                        ' Sales are built from the current purpricecol, so an earlier purchase
                        ' markup carries through. Example: a purchase price of 80 with "25" gives
                        ' 80 / 100 × 125 = 100.00.
                        .Item("salespricecol", i).Value = FormatNumber(CDec((.Item("purpricecol", i).Value / 100) * (100 + Val(TextEdit6.Text))), 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    ''' <summary>
    ''' Only Enter evaluates the formula. The result goes to TextEdit1 when FormulaCalcFrom is 1 or
    ''' any unmatched value, to TextEdit2 when it is 2, and to TextEdit7 when it is 3.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
            If FormulaCalcFrom = 1 Then
                TextEdit1.Text = ScriptControl1.Eval(TextEdit20.Text)
                TextEdit1.Focus()
            ElseIf FormulaCalcFrom = 2 Then
                TextEdit2.Text = ScriptControl1.Eval(TextEdit20.Text)
                TextEdit2.Focus()
            ElseIf FormulaCalcFrom = 3 Then
                TextEdit7.Text = ScriptControl1.Eval(TextEdit20.Text)
                TextEdit7.Focus()
            Else
                TextEdit1.Text = ScriptControl1.Eval(TextEdit20.Text)
                TextEdit1.Focus()
            End If
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Leaving early on an error keeps the formula panel open with its text, so the
                ' user can correct it.
                Exit Sub
            End Try
            GroupControl4.Visible = False
            TextEdit20.Visible = False
            TextEdit20.Text = ""
            ' The panel is cleared and the target is reset only after a successful evaluation.
            FormulaCalcFrom = Nothing
        End If
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        ' Ctrl+Q opens the formula panel with target 3, so the evaluated result comes back into
        ' this MRP editor.
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl4.Visible = True
            TextEdit20.Focus()
            FormulaCalcFrom = 3
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Input is validated the same way as in TextEdit5: bad input becomes "0.00" and
            ' nothing is written to the grid.
            If Val(TextEdit7.Text) < 0 OrElse Not IsNumeric(TextEdit7.Text) Then
                TextEdit7.Text = "0.00"
            Else
                TextEdit7.Text = FormatNumber(TextEdit7.Text, 2)
                With DGVItemMaster
                    .Item("mrppricecol", .CurrentRow.Index).Value = FormatNumber(TextEdit7.Text, 2)
                    ' For "Multiple" unit types the cursor goes to the MRP unit column first.
                    ' ComboBoxEdit3 then fills that column and moves on to the discount column, so
                    ' both paths end at itemdiscol.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("mrpunitcol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("itemdiscol", .CurrentRow.Index)
                    End If
                End With
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVItemMaster
                .Item("mrpunitcol", .CurrentRow.Index).Value = ComboBoxEdit3.Text
                .CurrentCell = .Item("itemdiscol", .CurrentRow.Index)
            End With
        End If
    End Sub
#Region "Phrase1"
    ''' <summary>
    ''' Index 4 only. MRP becomes sales × (100 + p) / 100; for example, sales of 100 with "20" gives
    ''' 120.00.
    ''' </summary>
    Private Sub TextEdit8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.TextChanged
        If Val(TextEdit8.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                TextEdit7.Visible = False
                ComboBoxEdit3.Visible = False
                If RadioGroup1.SelectedIndex = 4 Then
                    For i = 0 To .RowCount - 1
                        .Item("mrppricecol", i).Value = FormatNumber(CDec((.Item("salespricecol", i).Value / 100) * (100 + Val(TextEdit8.Text))), 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    ''' <summary>
    ''' Enter walks the three fixed-value boxes in order: purchase, then sales, then MRP.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit10.Focus()
        End If
    End Sub
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Index 6 only. Every row gets the same purchase price, for example "50" writes "50.00" to
    ''' each purpricecol; input that is not positive is ignored.
    ''' </summary>
    Private Sub TextEdit9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit9.TextChanged
        If Val(TextEdit9.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                TextEdit7.Visible = False
                ComboBoxEdit3.Visible = False
                If RadioGroup1.SelectedIndex = 6 Then
                    For i = 0 To .RowCount - 1
                        .Item("purpricecol", i).Value = FormatNumber(TextEdit9.Text, 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    Private Sub TextEdit10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        If Val(TextEdit10.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                TextEdit7.Visible = False
                ComboBoxEdit3.Visible = False
                If RadioGroup1.SelectedIndex = 6 Then
                    For i = 0 To .RowCount - 1
                        ' Same fixed-value rule as TextEdit9, applied to the sales column.
                        .Item("salespricecol", i).Value = FormatNumber(TextEdit10.Text, 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    Private Sub TextEdit11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.TextChanged
        If Val(TextEdit11.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                TextEdit7.Visible = False
                ComboBoxEdit3.Visible = False
                If RadioGroup1.SelectedIndex = 6 Then
                    For i = 0 To .RowCount - 1
                        ' Same fixed-value rule, applied to the MRP column; this is the last box
                        ' in the Enter chain.
                        .Item("mrppricecol", i).Value = FormatNumber(TextEdit11.Text, 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub
    Private Sub TextEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit12.GotFocus
        ' The dropdown opens as soon as the box gets focus, including when RadioGroup2 index 2
        ' sends focus here.
        TextEdit12.ShowPopup()
    End Sub
    Private Sub TextEdit12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Blank text keeps focus here; only a chosen value moves on to SimpleButton3.
            If Not Trim(TextEdit12.Text) = "" Then
                SimpleButton3.Focus()
            End If
        End If
    End Sub
#End Region

    Private Sub TextEdit13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit13.TextChanged
        If Val(TextEdit13.Text) > 0 Then
            With DGVItemMaster
                .CurrentCell = Nothing
                TextEdit1.Visible = False
                TextEdit2.Visible = False
                ComboBoxEdit1.Visible = False
                ComboBoxEdit2.Visible = False
                TextEdit7.Visible = False
                ComboBoxEdit3.Visible = False
                If RadioGroup1.SelectedIndex = 5 Then
                    For i = 0 To .RowCount - 1
                        ' Index 5 only. Sales is a discount off the current MRP: an MRP of 250
                        ' with "10" gives 250 / 100 × 90 = 225.00.
                        .Item("salespricecol", i).Value = FormatNumber(CDec((.Item("mrppricecol", i).Value / 100) * (100 - Val(TextEdit13.Text))), 2)
                    Next
                End If
                .CurrentCell = Nothing
            End With
        End If
    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged

    End Sub

End Class
