' Drives keyboard flow on the cash bill form for three areas: godown lookup for the current item
' row, agent and commission entry, and reordering of rows in DataGridView2. Typing in
' ComboBoxEdit21 refills the GodownMast table, and Enter in the lookup grid writes the godown into
' DataGridView1 and moves to the next cell for the item's unit type. Agent entry runs in a fixed
' order: ComboBoxEdit12 sets AgentLedgerID, then TextEdit15 (percentage), TextEdit16 (amount),
' then ComboBoxEdit17 sets AgentComLedgerID. Several paths end by showing GroupControl5 and
' focusing SimpleButton1.
Imports DevExpress.XtraEditors
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit28_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        ' Enter and Tab both advance, so Tab never falls through to the default focus order.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' When the agent page is shown, focus goes to its agent combo on tab index 1;
            ' otherwise the agent steps are skipped.
            If XtraTabPage2.PageVisible = True Then
                XtraTabControl1.SelectedTabPageIndex = 1
                ComboBoxEdit12.Focus()
            Else
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If

    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' The lookup grid is made visible on every text change, even when the refill fails.
        GodownMastDataGridView.Visible = True
        ' Blank text reloads every godown of MyCompanyID, and any other text filters with
        ' FillByGodownLike. On an exception only a message is shown, and the grid keeps whatever
        ' the table held.
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the current text,
        ' before the combo receives it.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ' An empty lookup grid ignores the key and leaves the lookup open.
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' The next cell depends on the row's unit type. "Multiple" goes to
                    ' quantity-unit, and "Single" goes to free quantity when CSInvUseDealerOpt is
                    ' on, else to price. Any other value leaves the current cell where it is.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If

                    ' Both lookup panels are hidden only after a godown is taken.
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub


    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ' Opening the popup on focus lets the user pick with the arrow keys straight away.
        ComboBoxEdit12.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        Dim objledlist1 As LedList
        ' An index of -1 (cleared selection) exits, so AgentLedgerID keeps its earlier value.
        If ComboBoxEdit12.SelectedIndex < 0 Then Exit Sub
        ' The items are LedList objects, and ItemData holds the ledger ID that later steps test
        ' against zero.
        objledlist1 = ComboBoxEdit12.Properties.Items.Item(ComboBoxEdit12.SelectedIndex)
        AgentLedgerID = objledlist1.ItemData
    End Sub


    Private Sub ComboBoxEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.GotFocus
        ComboBoxEdit17.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit17.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Dim objledlist1 As LedList
        ' Same guard as the agent combo: a cleared selection keeps the previous AgentComLedgerID.
        If ComboBoxEdit17.SelectedIndex < 0 Then Exit Sub
        objledlist1 = ComboBoxEdit17.Properties.Items.Item(ComboBoxEdit17.SelectedIndex)
        AgentComLedgerID = objledlist1.ItemData
    End Sub
    Private Sub TextEdit15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' With no agent chosen (ID 0 or less), commission entry is skipped entirely.
            If AgentLedgerID > 0 Then

                ' Val turns non-numeric text into 0, so only negative percentages are rejected
                ' here; a zero percentage passes and is caught at the amount field.
                If Val(TextEdit15.Text) < 0.0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION PERCENTAGE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION PERCENTAGE..!!", "AGENT COMMISSION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    TextEdit15.Text = "0.00"
                    TextEdit15.Focus()

                Else
                    TextEdit15.Text = FormatNumber(TextEdit15.Text, 2)

                    ' The amount is recomputed only for a new bill (SalesBillID 0), so an existing
                    ' bill keeps its stored amount. For example, 2.50 percent of a Label1 total of
                    ' 1000 gives 25, formatted with CSGenDecNos digits.
                    If SalesBillID = 0 Then
                        TextEdit16.Text = Format(CDec(TextEdit15.Text) * CDec(Label1.Text) / 100, CSGenDecNos)
                    End If
                    TextEdit16.Focus()

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            Else
                GroupControl5.Visible = True
                SimpleButton1.Focus()

            End If
        End If
    End Sub

    Private Sub TextEdit16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If AgentLedgerID > 0 Then
                ' A zero or negative amount is rejected and replaced by the amount computed from
                ' the percentage and the Label1 total.
                If Val(TextEdit16.Text) <= 0.0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION AMOUNT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION AMOUNT..!!", "AGENT COMMISSION AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    TextEdit16.Text = Format(CDec(TextEdit15.Text) * CDec(Label1.Text) / 100, CSGenDecNos)
                    TextEdit16.Focus()
                Else
                    TextEdit16.Text = FormatNumber(TextEdit16.Text, 2)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ComboBoxEdit17.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' Move down is allowed only when the current row is not the last one. With 3 rows and
            ' row 1 current, the row is removed and reinserted at index 2.
            If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index >= 0 And .CurrentRow.Index < .RowCount - 1 And .RowCount > 1) Then
                Dim i As Integer = DataGridView2.CurrentCell.RowIndex
                Dim mRow As DataGridViewRow = Me.DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(mRow)
                DataGridView2.Rows.Insert(i + 1, mRow)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            ' Insert-above for the add/less grid. An empty grid just gets a first row, and at the
            ' top the new row is placed at index 0 and selected.
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)
            Else
                ' Inserting at the current index pushes the current row down one, so Index - 1
                ' then addresses the new blank row.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If

        End With
    End Sub
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' Move up needs a current row at index 1 or more; the row is removed and reinserted
            ' one place higher.
            If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index >= 1 And .RowCount > 1) Then
                Dim i As Integer = DataGridView2.CurrentCell.RowIndex
                Dim mRow As DataGridViewRow = Me.DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(mRow)
                DataGridView2.Rows.Insert(i - 1, mRow)
            End If
        End With

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' Menu shortcut to the same end-of-entry step that the agent flow reaches.
        GroupControl5.Visible = True
        SimpleButton1.Focus()
    End Sub

    Private Sub TextEdit22_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.LostFocus
        ' The last-prices grid is shown only while TextEdit22 has focus.
        SalesBillItemLastPricesDataGridView.Visible = False
    End Sub

End Class
