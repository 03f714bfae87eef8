' Handles supplier selection and line-item cell editing on the purchase return form. Typing in
' TextEdit2 requeries PartyMastQuery through TAPartyMastQuery, and Enter or Tab either commits the
' current DGVPartyMast row or falls back to a cash bill; Enter or Tab inside the party grid
' commits its row the same way. Committing a row fills the address boxes and the shared
' SupplierID, LedgerID, PriceGrp, SupDisPer and DisType fields, shows the ledger balance in
' LabelControl16, and hides the party grid. Clicking a DataGridView1 cell lays a matching editor
' control over that cell.
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrHand
        ' Up or Down moves focus into the party grid only when it holds rows, so the user can step
        ' through the matches; with no rows focus stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVPartyMast.RowCount > 0 Then
                DGVPartyMast.Focus()
            Else
                Me.TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name, or a name with no matching rows in DGVPartyMast, turns the entry into
            ' a cash bill: the address boxes are cleared, SupplierID becomes 0 and PriceGrp is
            ' emptied.
            If Trim(Me.TextEdit2.Text) = "" Or DGVPartyMast.RowCount <= 0 Then
                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = ""
                TextEdit4.Text = ""
                TextEdit5.Text = ""
                TextEdit6.Text = ""
                SupplierID = 0
                ' FindCashLedgerID is called before the balance lookup below, which reads
                ' CashLedgerID.
                FindCashLedgerID()
                PriceGrp = ""
                ' CurrentCell can only point at an existing row, so one empty bill row is added
                ' when DGVBills has none; focus then goes to its billnocol1 cell in row 0.
                If DGVBills.RowCount <= 0 Then
                    DGVBills.Rows.Add()
                End If
                Me.DGVBills.CurrentCell = Me.DGVBills("billnocol1", 0)
                ' A cash bill offers a single return mode, so the combo is rebuilt with only "Cash
                ' Return" and set to it.
                With Me.ComboBoxEdit9
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Cash Return")
                    .Text = "Cash Return"
                End With
                ' ShowBalOnEntryDate picks the balance date: the entry date in DateEdit1, or else
                ' CSToDate. Both lookups use CurAcYear.
                If CompSetModule.ShowBalOnEntryDate Then
                    Dim PurLedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)
                    ' Each entry of the returned dictionary overwrites LabelControl16, so the
                    ' label shows the last pair: the amount formatted with CSGenDecNos, a space,
                    ' then the string. If CSGenDecNos were "0.00", a key of 1250.5 would display
                    ' as "1250.50" followed by its string.
                    For Each PurLedBal In PurLedBalLDic
                        Me.LabelControl16.Text = Format(PurLedBal.Key, CompSetModule.CSGenDecNos) & " " & PurLedBal.Value
                    Next
                Else
                    Dim PurLedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each PurLedBal In PurLedBalLDic
                        Me.LabelControl16.Text = Format(PurLedBal.Key, CompSetModule.CSGenDecNos) & " " & PurLedBal.Value
                    Next
                End If
                ' Once a cash bill or party is settled, the lookup grid is hidden, Timer1 is
                ' stopped and the status prompt is hidden.
                Me.DGVPartyMast.Visible = False
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            ElseIf DGVPartyMast.RowCount > 0 Then
                With Me.DGVPartyMast
                    ' Setting TextEdit2 raises TextChanged and refills PartyMastQuery, so the name
                    ' is set only after the remaining columns are read from CurrentRow.
                    SupplierID = 0
                    LedgerID = 0
                    SupDisPer = 0
                    ' SupplierID, LedgerID and SupDisPer were zeroed just above. If a cell here
                    ' fails with error 13 and is skipped, they therefore hold 0 rather than the
                    ' previous supplier's values. The address boxes get no such reset and keep
                    ' their old text.
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                    ' The balance shown is for the chosen supplier's LedgerID, using the same date
                    ' choice as the cash-bill branch.
                    If CompSetModule.ShowBalOnEntryDate Then
                        Dim LedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)
                        For Each LedBal In LedBalLDic
                            Me.LabelControl16.Text = Format(LedBal.Key, CompSetModule.CSGenDecNos) & " " & LedBal.Value
                        Next
                    Else
                        Dim LedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                        For Each LedBal In LedBalLDic
                            Me.LabelControl16.Text = Format(LedBal.Key, CompSetModule.CSGenDecNos) & " " & LedBal.Value
                        Next
                    End If

                    ' As in the cash branch, one bill row must exist before CurrentCell can be set
                    ' to row 0.
                    If DGVBills.RowCount <= 0 Then
                        DGVBills.Rows.Add()
                    End If
                    Me.DGVBills.CurrentCell = Me.DGVBills("billnocol1", 0)

                    Me.DGVPartyMast.Visible = False
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' Prompt path: the name is cleared, the message goes to the status label with
                ' Timer1 running, and focus returns to the name box after the message box closes.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrHand:
        ' Error 13 is a type mismatch, for example a grid cell whose value cannot be converted to
        ' its target. It resumes at the next statement, so the rest of the row is still read. Any
        ' other error is shown with its number and description and ends the handler.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that character and
        ' the text typed so far.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        ' With UseCustSupList False, only "Supplier" parties are listed; otherwise "Customer" and
        ' "Supplier" parties are both listed. A blank name lists every such party for MyCompanyID
        ' and CurAcYear, and any other text uses the name-like query. A failing query only shows
        ' its message.
        If UseCustSupList = False Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CompSetModule.CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CompSetModule.CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If DGVPartyMast.RowCount < 0 Then
            e.Cancel = True
            Me.TextEdit2.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPartyMast.KeyDown
        On Error GoTo ErrHand
        ' Enter or Tab in the party grid commits its current row as Enter in TextEdit2 does,
        ' except that DGVBills is not touched here.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DGVPartyMast
                ' Zeroing first means a skipped type mismatch leaves these at 0. The name is
                ' written last for the same reason given in TextEdit2_KeyDown.
                SupplierID = 0
                LedgerID = 0
                SupDisPer = 0
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                If CompSetModule.ShowBalOnEntryDate Then
                    Dim LedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)
                    For Each LedBal In LedBalLDic
                        Me.LabelControl16.Text = Format(LedBal.Key, CompSetModule.CSGenDecNos) & " " & LedBal.Value
                    Next
                Else
                    Dim LedBalLDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each LedBal In LedBalLDic
                        Me.LabelControl16.Text = Format(LedBal.Key, CompSetModule.CSGenDecNos) & " " & LedBal.Value
                    Next
                End If

                Me.DGVPartyMast.Visible = False
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrHand:
        ' Type mismatches resume at the next statement, as in TextEdit2_KeyDown; other errors are
        ' shown and end the handler.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True, clicks open no editor.
        If DGVLoad = True Then Exit Sub
        With Me.DataGridView1
            ' Row index -1 is the header row, which gets no editor.
            If e.RowIndex >= 0 Then
                ' Rows whose unittypecol is "Single" get no editor on columns 4 and 7, the columns
                ' handled by ComboBoxEdit4 and ComboBoxEdit5 below.
                If (.Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7)) Then Exit Sub
                ' Each editable column has its own overlay control: columns 1, 2, 3, 5, 6 and 8
                ' use TextEdit18 to TextEdit23, and columns 4 and 7 use the combos. The control
                ' takes the cell's value and is placed over the cell's display rectangle, shifted
                ' by the grid's Left and Top, at the current cell's size. For example, a cell at X
                ' 30 in a grid whose Left is 12 puts the editor at X 42.
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' Both modes list the current row's main and inner units. modkey 1 presets
                    ' purpercol and modkey 2 presets qtyunitcol, and any other value leaves the
                    ' items unchanged. The assignment after the If then replaces the text with the
                    ' clicked cell's value.
                    If modkey = 1 Then
                        With Me.ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("purpercol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With Me.ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' Same pattern as column 4, with priceunitcol as the modkey 2 preset.
                    If modkey = 1 Then
                        With Me.ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("purpercol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With Me.ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                ' Column 8 is the last column with an editor; clicks on column 0 or past column 8
                ' open none.
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub
End Class
