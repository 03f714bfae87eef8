' Handles keyboard entry for a sales form's line-item grid (DataGridView1): picking a description,
' choosing a godown, typing price and discount, and moving to the next row. Popup lists
' (DGVPurBillDetailDesc and GodownMastDataGridView inside their group controls) are shown for the
' current grid row and hidden once a value is written back into it. Each Enter or Tab handler
' writes its value into the current row and moves the current cell to the next column to fill. The
' column chosen depends on the row's unittypecol value and the dealer option. Status-bar messages
' share Timer1, which a warning turns on and a completed step turns off. A separate button sends a
' text bill to the printer.
Imports DevExpress.XtraEditors
Imports easyaccount.easydll
Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab takes the highlighted purchase description into the current sales row, then
    ''' moves to quantity and closes the popup.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim i As Integer
            ' When descriptions come from purchase rows, the pick is checked against every other
            ' grid row before its quantity is used.
            If UseSalesDescFrPurchase = True Then
                With DGVPurBillDetailDesc
                    If .RowCount > 0 Then
                        ' The selection passes through ComboBoxEdit18, so the editor and the grid
                        ' cell hold the same text.
                        ComboBoxEdit18.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
                        ' The duplicate check runs for every row being edited, row 0 included.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For i = 0 To DataGridView1.RowCount - 1
                                ' A cell's RowIndex in row i is i itself, so this test skips only
                                ' the row being edited.
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                    ' The description of the current row is compared with every other
                                    ' row; on a match it is blanked and the handler exits, leaving
                                    ' the popup and status timer active.
                                    If DataGridView1.Item("descriptioncol", i).Value = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                                        ComboBoxEdit18.Text = ""
                                        ComboBoxEdit18.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The purchase quantity is copied only when it is above zero; a zero or
                        ' negative quantity leaves qtycol as it was.
                        If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                        End If
                    End If
                End With
            End If
            ' This runs whether or not purchase descriptions are in use, so any text typed in
            ' ComboBoxEdit18 becomes the row's description.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab reloads data for the typed value, with 0 as the second argument.
            DataReload(TextEdit15.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Entering the godown box shows the list and fills it for MyCompanyID: every godown when the
    ''' text is blank, otherwise a LIKE match on the typed text. A load error is only shown in a
    ''' message box, and the list stays visible.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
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
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down moves focus into the godown list only when it has rows to pick from.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else : ComboBoxEdit21.Focus()
            End If
        End If
        ' Enter or Tab stores the highlighted godown's id and name in the current sales row. Focus
        ' then moves by unit type: "Multiple" goes to qtyunitcol, "Single" goes to freecol with
        ' the dealer option or to pricecol without it. Any other unit type keeps the current cell
        ' but still closes the list.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Leaving the box is cancelled while the list is empty, so focus cannot move past the
        ' godown step without a godown to choose.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Closes the print group and clears TextBox2 and the shared PStr text.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
    End Sub
    Private Sub SimpleButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' The print right is looked up under this form's Name.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' The command shell copies SalesBill.txt from the user's temp folder to the PRN device.
        ' The process is started and not waited on, so printing uses whatever that file holds at
        ' that moment.
        Dim TextPrint As New Process()
        TextPrint.StartInfo.FileName = "cmd.exe"
        TextPrint.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """ > prn"
        TextPrint.StartInfo.UseShellExecute = False
        TextPrint.StartInfo.ErrorDialog = False
        TextPrint.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        TextPrint.Start()
    End Sub
    ''' <summary>
    ''' Validates the typed price, recalculates the row amount, then moves on by unit type.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val turns non-numeric text into 0, so blank or text input is refused here along with
            ' zero and negative prices.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
                Exit Sub
            End If
            With DataGridView1
                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                ' The typed price is passed in place of pricecol, so the amount uses it before
                ' pricecol itself is updated; the discount column is passed next, followed by a 0.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                                        .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                                        .Item("qtycol", .CurrentRow.Index).Value, _
                                                                        TextEdit22.Text, (.Item("mainunitcol", .CurrentRow.Index).Value), _
                                                                         (.Item("innerunitcol", .CurrentRow.Index).Value), (.Item("unitnoscol", .CurrentRow.Index).Value), _
                                                                         (.Item("unittypecol", .CurrentRow.Index).Value), _
                                                                         .Item("discol", .CurrentRow.Index).Value, 0, (.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                ' Multiple-unit rows go next to priceunitcol. Single-unit rows go to the discount
                ' column. Other unit types keep the current cell.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    .CurrentCell = .Item("discol", .CurrentRow.Index)
                End If
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Validates the discount, recalculates the amount, and moves to the item code of the next row,
    ''' adding a row when on the last one.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only negative values are refused; zero is allowed, and blank text gives Val 0 and
            ' passes, for example "" becomes "0.00" just below.
            If Val(TextEdit23.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                TextEdit23.Focus()
                Exit Sub
            End If
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                With DataGridView1
                    If Trim(TextEdit23.Text) = "" Then
                        TextEdit23.Text = "0.00"
                    End If
                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                    ' Unlike the price handler, this passes the stored pricecol value. The typed
                    ' discount goes where that handler passes the discount column, and the
                    ' discount column goes where it passes 0.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                                             .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                                             .Item("qtycol", .CurrentRow.Index).Value, _
                                                                             .Item("pricecol", .CurrentRow.Index).Value, _
                                                                             (.Item("mainunitcol", .CurrentRow.Index).Value), _
                                                                             (.Item("innerunitcol", .CurrentRow.Index).Value), _
                                                                             .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                                             (.Item("unittypecol", .CurrentRow.Index).Value), _
                                                                             TextEdit23.Text, .Item("discol", .CurrentRow.Index).Value, _
                                                                             (.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    ' On the last row a new row is added with olditemidcol set to 0. For example,
                    ' editing index 2 of 3 rows adds index 3.
                    If .CurrentRow.Index = DataGridView1.RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    ' After CurrentCell moves, CurrentRow is the next row, so the serial number
                    ' written below belongs to that row: index 3 gets slnocol 4.
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End With
                ' Clearing the timer and status label ends any warning raised earlier for this
                ' row.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Enter or Tab moves focus straight to TextEdit8.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by TCase's result for it and the current text before
        ' the box receives it.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub
    ''' <summary>
    ''' Typing refilters the godown list with the same blank-or-LIKE rule used when the box gets
    ''' focus.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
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

    ''' <summary>
    ''' Choosing a godown from the list with Enter or Tab does the same as Enter in the godown box.
    ''' An empty list does nothing here.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

End Class
