' Handles picking the party for a cash bill and opening in-place editors on the item grid. Typing
' in the party name box refills PartyMastQuery with names matching the text, for party types
' "Customer" plus "Contractor" or "Supplier" depending on UseCustSupList. Enter or Tab then
' settles the party in one of three ways: a blank name becomes the "Cash Bill" party, a shown grid
' row is copied into the form, or an unmatched name unlocks the address boxes. Each way sets
' CustomerID before calling FindCashLedgerID, shows the CashLedgerID balance in LabelControl24,
' then hides the lookup grid and stops Timer1. Clicking an item-grid cell lays that column's
' editor over the cell and loads it with the cell's value.
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ERR1
        ' Up and Down move focus into the lookup grid only when it has rows, so the grid's own
        ' arrow handling takes over; with no rows focus stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank or whitespace-only name selects the cash party. Setting the text to "Cash
            ' Bill" raises TextChanged, so PartyMastQuery is refilled with names like "Cash Bill"
            ' as a side effect.
            If Trim(TextEdit2.Text) = "" Then
                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = ""
                TextEdit4.Text = ""
                TextEdit5.Text = ""
                TextEdit6.Text = ""
                ' CustomerID is reset before FindCashLedgerID runs, so that call sees the cash
                ' party's zero. CashLedgerID is read for the balance only after the call.
                CustomerID = 0
                FindCashLedgerID()
                PriceGrp = "None"
                ' The ComboBoxEdit11 choice is offered only when it holds two or more items; with
                ' zero or one item, focus skips ahead to ComboBoxEdit8.
                If ComboBoxEdit11.Properties.Items.Count > 1 Then
                    ComboBoxEdit11.Enabled = True
                    ComboBoxEdit11.Focus()
                Else
                    ComboBoxEdit8.Focus()
                End If
                ' ShowBalOnEntryDate picks the date for the balance: the bill's date from
                ' DateEdit1, or CSToDate otherwise. Each returned pair overwrites the label, so it
                ' ends showing the last pair. An empty dictionary leaves the old text. With
                ' CSGenDecNos "0.00", a key of 1500.5 with text T shows "1500.50 T".
                If CompSetModule.ShowBalOnEntryDate = True Then
                    Dim dic As New Generic.Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                    For Each pair As KeyValuePair(Of Decimal, String) In dic
                        LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                    Next
                Else
                    Dim dic As New Generic.Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(CashLedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each pair As KeyValuePair(Of Decimal, String) In dic
                        LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                    Next
                End If

                ' Once a party is settled, the lookup grid, Timer1 and the status label are turned
                ' off on every Enter/Tab path.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' With matches shown, the grid's current row is taken even if the user never moved
                ' into the grid. Enter in the name box therefore picks the highlighted first
                ' match.
                If PartyMastQueryDataGridView.RowCount > 0 Then
                    With PartyMastQueryDataGridView
                        ' A null cell skips its assignment below, so these start from a party
                        ' with no ID, price group or discount rather than the previous party's.
                        CustomerID = 0
                        PriceGrp = "None"
                        CustDisPer = 0
                        DisType = "LESS"
                        ' Assigning the name raises TextChanged, which refills PartyMastQuery from
                        ' the new text, so the name is assigned only after the remaining columns
                        ' of the current row are read here.
                        TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                        TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                        TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                        TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                        ' FindCashLedgerID follows CustomerID so it works from the party just
                        ' read. If this cell is null, it works from the zero set above.
                        CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                        FindCashLedgerID()
                        PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                        CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                        DisType = .Item("distypecol", .CurrentRow.Index).Value
                        TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                        ' The same focus rule as the cash-party path applies, so both paths land
                        ' on the same next control.
                        If ComboBoxEdit11.Properties.Items.Count > 1 Then
                            ComboBoxEdit11.Enabled = True
                            ComboBoxEdit11.Focus()
                        Else
                            ComboBoxEdit8.Focus()
                        End If
                        If CompSetModule.ShowBalOnEntryDate = True Then
                            Dim dic As New Generic.Dictionary(Of Decimal, String)
                            dic = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                            For Each pair As KeyValuePair(Of Decimal, String) In dic
                                LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                            Next
                        Else
                            Dim dic As New Generic.Dictionary(Of Decimal, String)
                            dic = CurBalance.CurLedBalance(CashLedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                            For Each pair As KeyValuePair(Of Decimal, String) In dic
                                LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                            Next
                        End If

                        PartyMastQueryDataGridView.Visible = False
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    ' A typed name with no matching rows is treated as a new party. The street,
                    ' area, place and pincode boxes are made editable and focus moves to the
                    ' street box. The party keeps no ID and has price group "None". CustDisPer and
                    ' DisType are not touched on this path.
                    TextEdit3.Properties.ReadOnly = False
                    TextEdit4.Properties.ReadOnly = False
                    TextEdit5.Properties.ReadOnly = False
                    TextEdit6.Properties.ReadOnly = False
                    TextEdit3.Focus()
                    CustomerID = 0
                    FindCashLedgerID()
                    PriceGrp = "None"
                    If CompSetModule.ShowBalOnEntryDate = True Then
                        Dim dic As New Generic.Dictionary(Of Decimal, String)
                        dic = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In dic
                            LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                        Next
                    Else
                        Dim dic As New Generic.Dictionary(Of Decimal, String)
                        dic = CurBalance.CurLedBalance(CashLedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In dic
                            LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                        Next
                    End If
                    ' The grid is hidden here too, although it has no rows, so it stays out of the
                    ' way while the address is typed.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
        End If
        Exit Sub
' Error 13 is a type mismatch, which a cell holding DBNull raises when copied into a text box or
' numeric field. Resume Next skips only that statement, so an ID, price group or discount keeps the
' value set before the row is read, an address box keeps its text, and the remaining columns are
' still read.
ERR1:   If Err.Number = 13 Then Resume Next
        ' Any other error is shown with its number and text, and the handler ends. Statements
        ' after the failing one do not run, so focus and the balance may not have been updated.
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text already in the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        ' UseCustSupList chooses the second party type passed with "Customer": "Contractor" when
        ' False, "Supplier" when True.
        If UseCustSupList = False Then
            ' Blank text loads the unfiltered list for both types. Any other text goes to the LIKE
            ' query untrimmed, so leading or trailing spaces reach the search as typed.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    ' A failed fill only shows the message. PartyMastQuery keeps whatever the
                    ' adapter left in it, and the grid shows that.
                    TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear, "Contractor")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' A blank or whitespace-only name cancels validation and keeps focus in the box. Pressing
        ' Enter first fills "Cash Bill", so leaving by Enter always passes.
        If PartyMastQueryDataGridView.RowCount < 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on the lookup grid copies the current row into the form, as the row path of
    ''' TextEdit2_KeyDown does. Here PriceGrp is read before FindCashLedgerID runs rather than after
    ''' it. Other keys keep the grid's default behaviour.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ERR1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                ' As in TextEdit2_KeyDown, a null cell leaves these at no party's values.
                CustomerID = 0
                PriceGrp = "None"
                CustDisPer = 0
                DisType = "LESS"
                ' Assigning the name raises TextChanged, which refills PartyMastQuery, so the name
                ' is assigned only after the other columns of this row are read.
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                ' FindCashLedgerID runs once CustomerID and PriceGrp both hold this row's values,
                ' or the reset values if their cells failed.
                FindCashLedgerID()
                CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                ' Focus moves on as in the name box's Enter path, to ComboBoxEdit11 when it has
                ' more than one item, else ComboBoxEdit8.
                If ComboBoxEdit11.Properties.Items.Count > 1 Then
                    ComboBoxEdit11.Enabled = True
                    ComboBoxEdit11.Focus()
                Else
                    ComboBoxEdit8.Focus()
                End If
                If CompSetModule.ShowBalOnEntryDate = True Then
                    Dim dic As New Generic.Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                    For Each pair As KeyValuePair(Of Decimal, String) In dic
                        LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                    Next
                Else
                    Dim dic As New Generic.Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(CashLedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each pair As KeyValuePair(Of Decimal, String) In dic
                        LabelControl24.Text = Format(pair.Key, CompSetModule.CSGenDecNos) & " " & pair.Value
                    Next
                End If

                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
' Error 13, a type mismatch such as a DBNull cell, skips just the failing assignment and leaves
' that field at the value set before the row is read.
ERR1:   If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' No editor opens while DataLoad is True. Clicks that arrive during loading are dropped,
        ' not queued.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' Header clicks come with RowIndex -1 and are ignored.
            If e.RowIndex >= 0 Then
                ' On a row whose unit type is "Single", the two unit columns, 4 and 7, open
                ' nothing. Every other column still opens its editor.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Or e.ColumnIndex = 7 Then
                        Exit Sub
                    End If
                End If
                ' Each editable column has its own overlay control: 1 to TextEdit18, 2 to
                ' TextEdit19, 3 to TextEdit20, 5 to TextEdit21, 6 to TextEdit22, 8 to TextEdit23,
                ' 9 to TextEdit14. The cell rectangle is relative to the grid, so the grid's Left
                ' and Top are added to place the editor in the grid's parent. A cell at (120, 44)
                ' in a grid at Left 10, Top 200 puts the editor at (130, 244).
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                ' The unit combo offers only the row's main unit and inner unit. Its text first
                ' comes from Salespercol for a new bill (SalesBillID 0) or from qtyunitcol for a
                ' saved one (above 0). A negative SalesBillID leaves the previous items in place.
                If e.ColumnIndex = 4 Then
                    If SalesBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            ' The unit lists are read from CurrentRow, not from e.RowIndex, so
                            ' they come from whichever row the grid holds as current when the
                            ' click is handled.
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesBillID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' The clicked cell's own value replaces the text chosen above, so the combo
                    ' opens showing what the cell already holds.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()

                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                ' Column 7 repeats the column 4 setup on ComboBoxEdit5. For a saved bill it takes
                ' its starting text from priceunitcol rather than qtyunitcol.
                If e.ColumnIndex = 7 Then
                    If SalesBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesBillID > 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' As with column 4, the clicked cell's value is what the combo finally shows.
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()

                End If

                ' Column 8 opens TextEdit23 and column 9 opens TextEdit14. Clicks on columns 0 and
                ' 10 and beyond open no editor.
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
                If e.ColumnIndex = 9 Then
                    TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + (.Left), .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + (.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit14.Visible = True
                    TextEdit14.Focus()
                End If

            End If
        End With
    End Sub

End Class
