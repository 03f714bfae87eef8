' Drives the customer lookup and the item-grid editing on the service contract form. Typing in
' TextEdit2 refills PartyMastQuery through TAPartyMastQuery on focus and on every text change.
' Enter, Tab or the arrow keys hand over to PartyMastQueryDataGridView, where a picked row fills
' the address boxes, the form-level CustomerID, LedgerID, PriceGrp and DisType, the due date and
' the ledger balance label. Validating keeps focus in TextEdit2 until the list has rows and the
' name is not blank. Clicking a cell in DataGridView1 lays one editor control over that cell,
' chosen by column index, unless DGVLoad is set.
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the lookup list and fills it before any typing. A blank box lists all Customer parties
    ''' plus Contractors, or plus Suppliers when UseCustSupList is True. Otherwise names are matched
    ''' against the typed text. A failed query is only reported in a message box, and the handler
    ''' returns.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrHand

        ' Arrow keys move into the list only when it has rows, so the user can pick a match with
        ' the keyboard; with no rows, focus stays in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab commits the grid's current row, which is the first match unless the
            ' user has moved in the list. The bill type is set to Credit Bill whenever a customer
            ' is picked this way.
            If PartyMastQueryDataGridView.RowCount > 0 Then
                ComboBoxEdit9.Text = "Credit Bill"
                With PartyMastQueryDataGridView
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value()
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value()
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value()
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value()
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value()
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value()
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value()
                    DisType = .Item("distypecol", .CurrentRow.Index).Value()
                    ' The due date is the entry date in DateEdit1 plus the party's due days; for
                    ' example, 10 March with duedayscol 30 gives 9 April. A null due-days value
                    ' makes CInt raise error 13, which skips this line and leaves DateEdit6 as it
                    ' was.
                    DateEdit6.DateTime = DateAdd(DateInterval.Day, CInt(.Item("duedayscol", .CurrentRow.Index).Value()), DateEdit1.DateTime)
                    ' Setting the name raises TextChanged, which refills the list using that name,
                    ' so it is set after the other columns are read from the picked row.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value()
                    ComboBoxEdit8.Focus()
                    ' CurLedBalance returns amounts paired with a text label. The loop rewrites
                    ' the label for each pair, so with several pairs only the last one enumerated
                    ' stays shown. The balance is taken as of the entry date when
                    ' ShowBalOnEntryDate is True, otherwise as of CSToDate.
                    Dim balance As Dictionary(Of Decimal, String)
                    If ShowBalOnEntryDate = True Then
                        balance = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    Else
                        balance = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    End If
                    For Each pair As KeyValuePair(Of Decimal, String) In balance
                        LabelControl24.Text = Format(pair.Key, CSGenDecNos) + " " + pair.Value
                    Next
                    ' Hiding the list, disabling Timer1 and hiding the status label undo the
                    ' reminder state that the no-match branch below sets up.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' No match: clearing the name goes through TextChanged and reloads the full
                ' unfiltered list. The reminder is then put in the status label, Timer1 is
                ' enabled, and a message box is shown before focus returns to the box.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrHand:
        ' Error 13 is a type mismatch, such as a null column read into a text box. Resume Next
        ' skips only that one assignment, so the rest of the row is still copied. Any other error
        ' is shown with its number and ends the handler.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

    'TO CONVERT TO TITLE CASE
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' TCase gets the typed character and the text so far, and returns the character to insert;
        ' assigning KeyChar replaces the key before the box takes it.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Re-runs the same query as GotFocus on every text change, including changes made in code, so
    ''' the list follows the current text. Unlike GotFocus, it does not change the grid's
    ''' visibility.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Cancelling holds focus in the name box until the list has at least one row and the text
        ' is not blank. Or evaluates both tests, which does no harm here.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Performs the same commit as the Enter/Tab path of TextEdit2_KeyDown, for when the user has
    ''' moved into the list. It does not set ComboBoxEdit9 and does not check the row count first.
    ''' Error 13 is handled the same way, by skipping the failing assignment.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrHand

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value()
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value()
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value()
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value()
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value()
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value()
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value()
                DisType = .Item("distypecol", .CurrentRow.Index).Value()
                DateEdit6.DateTime = DateAdd(DateInterval.Day, CInt(.Item("duedayscol", .CurrentRow.Index).Value()), DateEdit1.DateTime)
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value()
                ComboBoxEdit8.Focus()
                Dim balance As Dictionary(Of Decimal, String)
                If ShowBalOnEntryDate = True Then
                    balance = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                Else
                    balance = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                End If
                For Each pair As KeyValuePair(Of Decimal, String) In balance
                    LabelControl24.Text = Format(pair.Key, CSGenDecNos) + " " + pair.Value
                Next
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrHand:
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True, clicks are ignored and no editor opens.
        If DGVLoad = True Then
            Exit Sub
        End If

        With DataGridView1
            ' Header clicks arrive with RowIndex -1 and are skipped.
            If e.RowIndex >= 0 Then

                ' Rows whose unittypecol is Single get no unit editor for the quantity-unit column
                ' 4 or the price-unit column 7.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The editor is placed over the cell. The cell rectangle is relative to the
                    ' grid, so the grid's Left and Top are added: a cell at 120,44 in a grid at
                    ' 10,200 puts the editor at 130,244, sized like the current cell. Columns 2,
                    ' 3, 5, 6, 8 and 9 repeat this with their own editor.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                If e.ColumnIndex = 4 Then 'Sales Qty Unit Load
                    ' Unit choices are the item's main and inner units. A new bill (ServiceBillID
                    ' 0) starts from Salespercol and a saved bill (above 0) from qtyunitcol, while
                    ' a negative ID leaves the list as it was. DataGridView1 is named in full
                    ' because the inner With points at the combo.
                    If ServiceBillID = 0 Then 'New Bill
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value()
                        End With
                    ElseIf ServiceBillID > 0 Then 'Existing Bill from DR
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value()
                        End With
                    End If

                    ' The clicked cell's value then replaces the text set above, so the combo
                    ' shows the cell's own unit with the two units as its choices.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If

                If e.ColumnIndex = 7 Then 'priceunitcol unit selection load
                    ' Same loading as column 4, except that a saved bill starts from priceunitcol.
                    If ServiceBillID = 0 Then 'for new bill
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value()
                        End With
                    ElseIf ServiceBillID > 0 Then 'for existing bill
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value())
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value()
                        End With
                    End If

                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If

                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If

                ' Column 9 uses TextEdit14 rather than the next number in the TextEdit18 to
                ' TextEdit23 series used by the other columns.
                If e.ColumnIndex = 9 Then
                    TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView1.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView1.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit14.Visible = True
                    TextEdit14.Focus()
                End If

            End If
        End With
    End Sub
End Class
