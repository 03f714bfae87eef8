' Handles the sales delivery-challan form's reset, exit, next challan number, party lookup and
' in-grid cell editing. Typing in TextEdit2 refills the PartyMastQuery table on each change and
' shows PartyMastQueryDataGridView as a pick list. Enter or Tab, pressed in the text box or in the
' list, copies the chosen party's address into TextEdit3–TextEdit6 and stores its IDs, discount
' percentage and discount type in form fields. Clicking an item-grid cell in columns 1 to 8 lays a
' matching editor control over that cell.
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports easyaccount.CurBalance


Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form to a fresh state by throwing away every control and rebuilding them.
    ''' Disposing a control removes it from Me.Controls, so the loop always disposes index 0 until
    ''' the count reaches zero. LoadSettings must follow InitializeComponent because it works on the
    ''' newly created controls.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        Call LoadSettings()
    End Sub
    ''' <summary>
    ''' Closes the form by disposing it, then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub


    ''' <summary>
    ''' Returns the next challan reference number for the current company and accounting year. It
    ''' takes the highest existing dcrefno and adds 1, so stored numbers 7 and 12 give 13. With no
    ''' rows it returns 1, and any gap in the numbers is not reused.
    ''' </summary>
    Private Function NextDCNo() As Integer
        Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using SQLCon As New SqlClient.SqlConnection(ConStr)
            SQLCon.Open()
            Dim SQLStr As String = "SELECT TOP 1 dcrefno FROM Salesdcmain WHERE CompID = @CompID and year = @Year order by dcrefno DESC"
            Dim SQLCmd As New SqlClient.SqlCommand(SQLStr, SQLCon)
            SQLCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' A Nothing accounting year is sent as an empty string, so the query runs and simply
            ' matches whatever rows have that year value.
            SQLCmd.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            Dim MaxRdr As SqlClient.SqlDataReader

            MaxRdr = SQLCmd.ExecuteReader
            If MaxRdr.HasRows = True Then
                MaxRdr.Read()
                Return (MaxRdr.Item("dcrefno") + 1)
            Else
                Return 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' When the whole date text is selected, the selection is collapsed first, so the key goes in
    ''' at the caret and does not replace the entire date.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        ' Enter or Tab moves on to the party name box instead of leaving the date.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the party pick list and fills it when the name box gets focus. UseCustSupList picks
    ''' the second party type: Contractor when False, Supplier when True, always together with
    ''' Customer. An empty or all-space box loads every party of those types. Otherwise the typed
    ''' text is passed to the Like query. Errors are shown in a message box and the list keeps
    ''' whatever it held before. This logic matches TextEdit2_TextChanged, so change both together.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the pick list only when it has rows. Enter or Tab accepts the
    ''' list's current row. If the list is empty, the name is cleared, a prompt is shown and Timer1
    ''' is turned on, and focus stays in the box.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 (type mismatch), for example a cell value that cannot convert to the target,
        ' skips just the failing assignment and the rest of the party fields are still copied. Any
        ' other error is shown with its number and description.
        On Error GoTo ErrHand

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ' CustomerID, LedgerID, CustDisPer and DisType are form-level fields that
                    ' later challan work reads, so they must come from the same row as the
                    ' address.
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    TextEdit7.Focus()
                    ' Hiding the list, stopping Timer1 and hiding the status label undo the prompt
                    ' state set in the empty-list branch below.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
                Exit Sub
            End If
        End If
        Exit Sub
ErrHand:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for it, given the text
    ''' already in the box.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub


    ''' <summary>
    ''' Refills the pick list on each edit so it always reflects the current text. The branches are
    ''' the same as in TextEdit2_GotFocus: empty text lists all Customer plus Contractor or Supplier
    ''' parties, and other text goes to the Like query.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Focus cannot leave the name box while the pick list has no rows. This forces a name that
    ''' matches at least one party of the allowed types.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating

        If PartyMastQueryDataGridView.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Accepts the highlighted party when Enter or Tab is pressed inside the pick list. Error 13
    ''' handling is the same as in TextEdit2_KeyDown.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrHand

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                ' The name is assigned last. Setting TextEdit2.Text fires TextChanged, which
                ' refills the list's data and can change the current row, so every other field is
                ' read before that happens.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrHand:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Opens an editor over the clicked item cell. The control is sized to the cell and placed at
    ''' the cell's display rectangle plus the grid's Left and Top, which puts it in the grid's
    ''' parent coordinates. Clicks are ignored while DGVLoad is set and on the header row, where
    ''' RowIndex is -1.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DGVLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' For rows whose unit type is Single, columns 9 and beyond are not editable, so
                ' those clicks do nothing.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex >= 9 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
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
                    ' Column 4 offers the row's main and inner units. A new challan (SalesDCID 0)
                    ' starts from the Salespercol unit, and a saved one (SalesDCID above 0) starts
                    ' from the stored qtyunitcol. A negative SalesDCID leaves the list as it was.
                    If SalesDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' The combo's text is then set from the clicked cell itself.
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
                    ' Column 7 works the same way as column 4, but a saved challan starts from the
                    ' stored price unit (priceunitcol).
                    If SalesDCID = 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesDCID > 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If

                ' Column 8 is the last editable column handled here. Clicks on column 0 and on
                ' columns after 8 open no editor.
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If

            End If
        End With
    End Sub

End Class
