' Lets the user pick the party for a sales return and edit item rows through editors laid over
' grid cells. Typing in TextEdit2 refills the PartyMastQuery table through TextChanged, and the
' arrow keys move focus into that match list. Return or Tab, from the name box or from the list,
' takes the current list row into the address boxes and the form fields CustomerID, LedgerID,
' PriceGrp, CustDisPer and DisType. From the name box, a blank name or an empty list instead sets
' up a cash bill on the cash ledger. Both paths then select the first bill row, show the chosen
' ledger's balance and hide the list. Clicking an item grid cell opens the editor for that column,
' sized and placed over the clicked cell.
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo Herr
        ' The arrow keys move into the match list only when it has rows; with no matches, focus
        ' stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank name and an empty match list both lead to a cash bill, so Return on a name
            ' that matches nothing still gives a cash bill.
            If Trim(TextEdit2.Text) = "" Or PartyMastQueryDataGridView.RowCount <= 0 Then
                'Check CASH LEDGER
                If IsCashLedgerFound() = False Then
                    MsgBox("CASH LEDGER Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                    Exit Sub
                End If
                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = "" : TextEdit4.Text = "" : TextEdit5.Text = "" : TextEdit6.Text = ""
                CustomerID = 0
                ' This call runs before the balance lookup below, which reads CashLedgerID.
                FindCashLedgerID()
                PriceGrp = ""
                ' The bills grid needs at least one row, because the next line selects a cell in
                ' row 0 and indexing an empty grid would throw.
                If DGVBills.RowCount <= 0 Then
                    DGVBills.Rows.Add()
                End If
                DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                ' For a cash bill the return mode list is cut down to the single entry "Cash
                ' Return". The party path leaves this list alone.
                With ComboBoxEdit9
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Cash Return")
                    .Text = "Cash Return"
                End With
                ' ShowBalOnEntryDate chooses the balance date: the entry date in DateEdit1 or
                ' CSToDate. Both lookups use CurAcYear.
                If ShowBalOnEntryDate = True Then
                    Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                    ' Each entry rewrites the label, so with several entries the last one
                    ' enumerated is shown. The label reads as the formatted key, a space, then the
                    ' value text.
                    For Each item In GetBal
                        LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                Else
                    Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                    For Each item In GetBal
                        LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                End If
                ' Hiding the list and stopping the reminder timer ends the lookup. The status
                ' label is hidden too, so a leftover prompt goes away.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            ElseIf PartyMastQueryDataGridView.RowCount > 0 Then
                ' Every party value is read from the list's current row, not from the typed text,
                ' so the highlighted row decides the party.
                With PartyMastQueryDataGridView
                    CustomerID = 0
                    LedgerID = 0
                    CustDisPer = 0
                    PriceGrp = ""
                    DisType = "LESS"
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    ' The name is set last: TextChanged refills the list and moves its current row.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    ' As in the cash path, a first bill row is added when the grid is empty so
                    ' that the cell selection below has a target.
                    If DGVBills.RowCount <= 0 Then
                        DGVBillLoad = False
                        DGVBills.Rows.Add()
                    End If
                    DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                    ' The balance is read for the party's LedgerID, on the same date rule as the
                    ' cash bill.
                    If ShowBalOnEntryDate = True Then
                        Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each item In GetBal
                            LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    Else
                        Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each item In GetBal
                            LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    End If
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
Herr:
        ' Error 13 is a type mismatch, such as a null cell converted to text or a number. Resume
        ' Next skips only that assignment, so the field stays 0 (CustomerID, LedgerID, CustDisPer),
        ' "" (PriceGrp), "LESS" (DisType) or, for an address box, keeps the previous selection's
        ' text. Any other error shows its number and ends the
        ' handler, leaving later steps such as hiding the list undone.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character goes through TCase together with the text typed so far, and the
        ' character it returns is the one entered.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        ' UseCustSupList picks the second party type in the lookup: "Contractor" when False,
        ' "Supplier" when True. "Customer" is always included.
        If UseCustSupList = False Then
            ' A blank box loads every party of those two types for the company and year. Any other
            ' text loads only names that match it.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    ' A failed fill shows the error message and leaves the name box usable.
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' A blank name cancels leaving the box and puts focus back. The cash path writes "Cash
        ' Bill" into the box, so it can then be left.
        If PartyMastQueryDataGridView.RowCount < 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles Return or Tab pressed inside the match list. It takes the current row into the same
    ''' fields as the name box does, but it has no cash bill fallback.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo Herr
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                CustomerID = 0
                LedgerID = 0
                CustDisPer = 0
                PriceGrp = ""
                DisType = "LESS"
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                ' The name is set last: TextChanged refills the list and moves its current row.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                If DGVBills.RowCount <= 0 Then
                    DGVBillLoad = False
                    DGVBills.Rows.Add()
                End If
                DGVBills.CurrentCell = DGVBills.Item("billnocol1", 0)
                If ShowBalOnEntryDate = True Then
                    Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    For Each item In GetBal
                        LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                Else
                    Dim GetBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each item In GetBal
                        LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                End If
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
Herr:
        ' Type mismatches skip only the failing assignment, with the same defaults as in the name
        ' box handler. Any other error shows its number and ends the handler.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Opens the editor for the clicked item grid column over that cell, loaded with the cell's
    ''' value. Columns 1–9 each have their own editor, and a click on any other column opens
    ''' nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is True, clicks are ignored, so no editor opens during a data load.
        If DataLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            ' A header click gives a row index of -1 and is ignored.
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" open no editor for the two unit columns, 4 and
                ' 7. The other columns still open theirs.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                        Exit Sub
                    End If
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added. For example, a cell X of 120 and a grid Left of 10 put the editor at
                    ' 130. This only lines up when the editor shares the grid's parent. Width and
                    ' height come from the grid's current cell.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' modkey picks the starting text for the unit list: Salespercol when 1,
                    ' qtyunitcol when 2. Any other value keeps the old text.
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            ' The unit choices come from the grid's current row, not from
                            ' e.RowIndex, so they match the clicked row only when that row is
                            ' current.
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The clicked cell's own value is then written over the text chosen above, so
                    ' the box opens showing the cell's unit.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' Column 7 follows the same steps as column 4, but when modkey is 2 its
                    ' starting text comes from priceunitcol instead.
                    If modkey = 1 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
                ' Column 9 is edited in TextEdit14, the last editor mapped here.
                If e.ColumnIndex = 9 Then
                    TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit14.Visible = True
                    TextEdit14.Focus()
                End If
            End If
        End With
    End Sub
End Class
