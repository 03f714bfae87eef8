' Handles customer lookup and item-grid editing on the Rental form. Typing in the name box
' requeries PartyMastQuery for matching parties of two types. Enter or Tab, from the name box or
' from the suggestion grid, copies the current row's address, IDs, price group, discount and
' transport into the form and module state. It also computes the due date from DateEdit1 and shows
' the ledger balance. Clicking a cell in DataGridView1 places that column's dedicated editor over
' the cell, so DGVLoad and RentalBillID must be set before the user clicks.
Imports System.Reflection             ' for getting property and methods and fields of objects
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both are copied from the chosen party row; LedgerID is what the balance lookup is queried
    ''' with, so the label always reflects the last selected customer.
    ''' </summary>
    Dim LedgerID, CustomerID As Integer
    ''' <summary>
    ''' Reset to an empty string before every selection, so a row whose price group cell cannot be
    ''' converted leaves no price group rather than the previous customer's.
    ''' </summary>
    Dim PriceGrp As String
    ''' <summary>
    ''' Only its sign matters here: 0 makes the unit editors default to Salespercol, and a value
    ''' above 0 makes them default to the stored qtyunitcol or priceunitcol. A negative value leaves
    ''' their item lists as they were.
    ''' </summary>
    Dim RentalBillID As Integer
    ''' <summary>
    ''' While True, DataGridView1_CellClick returns without opening any editor, so filling the grid
    ''' does not pop editors over cells.
    ''' </summary>
    Dim DGVLoad As Boolean
    ''' <summary>
    ''' Chooses the second party type passed to the fill queries: False lists "Customer" with
    ''' "Contractor", True lists "Customer" with "Supplier".
    ''' </summary>
    Dim UseCustSupList As Boolean

    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit


    ''' <summary>
    ''' Up or Down moves focus into the suggestion grid when it has rows. Enter or Tab accepts the
    ''' grid's current row, or rejects the name and warns when nothing matched.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        'Customer Name
        Dim curLedDicRow As KeyValuePair(Of Decimal, String)
        Dim curLedDic As Dictionary(Of Decimal, String)

        ' A cell that cannot be converted to the target type raises error 13, and Resume Next
        ' skips just that assignment. The field then keeps the cleared value set below. Any other
        ' error shows its number and description and ends the handler.
        On Error GoTo err1

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                Me.PartyMastQueryDataGridView.Focus()
            Else
                Me.TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.PartyMastQueryDataGridView.RowCount > 0 Then

                ' Picking a party always switches the bill type to "Credit Bill", even if another
                ' type was chosen before.
                Me.ComboBoxEdit9.Text = "Credit Bill"

                ' Fields are cleared first so that a failed copy (error 13) leaves them blank.
                ' DisPer 0 and DisType "LESS" act as the fallbacks when the row's discount cells
                ' fail.
                Me.TextEdit3.Text = ""
                Me.TextEdit4.Text = ""
                Me.TextEdit5.Text = ""
                Me.TextEdit6.Text = ""
                PriceGrp = ""
                DisPer = 0
                DisType = "LESS"
                With Me.PartyMastQueryDataGridView
                    ' Assigning the name fires TextEdit2_TextChanged, which refills the grid's
                    ' source filtered by this name before the remaining columns are read.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    DisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    Me.TextEdit8.Text = .Item("transportcol", .CurrentRow.Index).Value
                    ' The due date is the bill date plus the party's due days, for example 10 Jan
                    ' plus 30 gives 9 Feb, so DateEdit1 should hold the bill date before a party
                    ' is chosen.
                    Me.DateEdit6.DateTime = DateAdd(DateInterval.Day, CInt(.Item("duedayscol", .CurrentRow.Index).Value), Me.DateEdit1.DateTime)
                    ' Focus moves on to ComboBoxEdit8 here, but the balance lookup and hiding
                    ' below still run in this handler.
                    Me.ComboBoxEdit8.Focus()
                End With

                'find balance
                If ShowBalOnEntryDate = True Then
                    ' With ShowBalOnEntryDate the balance is taken as of the bill date, otherwise
                    ' as of CSToDate. Each dictionary entry overwrites the label, so it shows the
                    ' last entry, formatted as the amount with CSGenDecNos followed by the entry's
                    ' text. An empty dictionary leaves the label unchanged.
                    curLedDic = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    For Each curLedDicRow In curLedDic
                        Me.LabelControl24.Text = Format(curLedDicRow.Key, CSGenDecNos) + " " + curLedDicRow.Value
                    Next
                Else
                    curLedDic = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each curLedDicRow In curLedDic
                        Me.LabelControl24.Text = Format(curLedDicRow.Key, CSGenDecNos) + " " + curLedDicRow.Value
                    Next
                End If

                ' Hiding the grid and stopping Timer1 with the status label ends the lookup. The
                ' grid's rows stay loaded, which keeps TextEdit2_Validating satisfied.
                Me.PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' Clearing the name fires TextChanged with blank text, which reloads the full
                ' unfiltered list for the next attempt.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                Me.TextEdit2.Focus()
            End If
        End If
        Exit Sub
err1:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(CStr(Err.Number) + " - " + Err.Description)

    End Sub

    ''' <summary>
    ''' The character returned by TCase replaces the typed one, and it is computed from the text
    ''' before this keystroke is added.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        'to enable leading capitals
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Every change requeries the database for MyCompanyID and CurAcYear. Blank or whitespace-only
    ''' text loads all parties of the two types, while other text, passed untrimmed, goes to the
    ''' Like query. A failed query is reported in a message box.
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

    ''' <summary>
    ''' Focus cannot leave the name box while no party matches or the name is blank, so the user
    ''' must either pick a match or keep typing.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does the same selection as the name box's Enter/Tab path, for when the user moved into the
    ''' grid with Up/Down. It has no empty-grid branch because the key arrives from the grid itself.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        Dim curLedDicRow As KeyValuePair(Of Decimal, String)
        Dim curLedDic As Dictionary(Of Decimal, String)

        ' Error handling matches TextEdit2_KeyDown: error 13 skips only the failing assignment,
        ' and any other error is shown and ends the handler.
        On Error GoTo err1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit3.Text = ""
            Me.TextEdit4.Text = ""
            Me.TextEdit5.Text = ""
            Me.TextEdit6.Text = ""
            PriceGrp = ""
            DisPer = 0
            DisType = "LESS"
            With Me.PartyMastQueryDataGridView


                Me.TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                Me.TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                Me.TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                Me.TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                DisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                Me.TextEdit8.Text = .Item("transportcol", .CurrentRow.Index).Value
                Me.DateEdit6.DateTime = DateAdd(DateInterval.Day, CInt(.Item("duedayscol", .CurrentRow.Index).Value), Me.DateEdit1.DateTime)
                ' The name is written after all other columns are read, because writing it fires
                ' TextChanged and refills the grid that CurrentRow points into.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                Me.ComboBoxEdit8.Focus()

            End With

            'find balance
            If ShowBalOnEntryDate = True Then
                ' The balance is chosen and displayed the same way as in TextEdit2_KeyDown, as of
                ' the bill date or CSToDate, with the last dictionary entry shown.
                curLedDic = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                For Each curLedDicRow In curLedDic
                    Me.LabelControl24.Text = Format(curLedDicRow.Key, CSGenDecNos) + " " + curLedDicRow.Value
                Next
            Else
                curLedDic = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                For Each curLedDicRow In curLedDic
                    Me.LabelControl24.Text = Format(curLedDicRow.Key, CSGenDecNos) + " " + curLedDicRow.Value
                Next
            End If


            ' Hiding the grid returns the form to the state it had after a selection from the name
            ' box.
            Me.PartyMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False


        End If
        Exit Sub
err1:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(CStr(Err.Number) + " - " + Err.Description)


    End Sub

    ''' <summary>
    ''' Columns 1 to 9 each have their own editor, which is moved over the clicked cell, loaded with
    ''' the cell's value and focused. Column 0 and higher columns open nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        With Me.DataGridView1
            If DGVLoad = True Then
                'dont process if on load
            Else
                ' A header click gives RowIndex -1 and is ignored.
                If (e.RowIndex >= 0) Then
                    ' Items whose unittypecol is "Single" get no unit editor on columns 4 and 7,
                    ' while their other columns still open normally.
                    If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                        'do nothing
                    Else
                        If (e.ColumnIndex = 1) Then
                            Me.TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ' The cell rectangle is relative to the grid, so the grid's Left and
                            ' Top are added to place the editor in the grid's parent. The size
                            ' comes from CurrentCell, which the click has just made the clicked
                            ' cell.
                            Me.TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit18.Visible = True
                            Me.TextEdit18.Focus()
                        End If
                        If (e.ColumnIndex = 2) Then
                            Me.TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit19.Visible = True
                            Me.TextEdit19.Focus()
                        End If
                        If (e.ColumnIndex = 3) Then
                            Me.TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit20.Visible = True
                            Me.TextEdit20.Focus()
                        End If
                        If (e.ColumnIndex = 4) Then

                            ' The unit choices are the row's main and inner units. The default
                            ' text is Salespercol for a new bill and the saved qtyunitcol when
                            ' RentalBillID is above 0.
                            If RentalBillID = 0 Then
                                With Me.ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)

                                    .Text = Me.DataGridView1.Item("Salespercol", Me.DataGridView1.CurrentRow.Index).Value
                                End With

                            ElseIf RentalBillID > 0 Then
                                With Me.ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)

                                    .Text = Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value
                                End With
                            End If

                            ' The clicked cell's own value, when it has one, is what the editor finally shows.
                            If Not String.IsNullOrEmpty(Convert.ToString(.Item(e.ColumnIndex, e.RowIndex).Value)) Then
                                Me.ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            End If
                            ' The editor is placed and shown after its text is chosen, so it
                            ' appears with its final value.
                            Me.ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.ComboBoxEdit4.Visible = True
                            Me.ComboBoxEdit4.Focus()
                        End If
                        If (e.ColumnIndex = 5) Then
                            Me.TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit21.Visible = True
                            Me.TextEdit21.Focus()
                        End If
                        If (e.ColumnIndex = 6) Then
                            Me.TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit22.Visible = True
                            Me.TextEdit22.Focus()
                        End If
                        ' Column 7 builds the same main/inner unit list. Its default is
                        ' Salespercol for a new bill or the saved priceunitcol otherwise.
                        If (e.ColumnIndex = 7) Then
                            If RentalBillID = 0 Then
                                With Me.ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)

                                    .Text = Me.DataGridView1.Item("Salespercol", Me.DataGridView1.CurrentRow.Index).Value
                                End With
                            ElseIf RentalBillID > 0 Then

                                With Me.ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)

                                    .Text = Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value
                                End With
                            End If

                            ' Unlike column 4, the cell's value is assigned here without an
                            ' emptiness check.
                            Me.ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.ComboBoxEdit5.Visible = True
                            Me.ComboBoxEdit5.Focus()
                        End If
                        If (e.ColumnIndex = 8) Then
                            Me.TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit23.Visible = True
                            Me.TextEdit23.Focus()
                        End If
                        ' Column 9 uses TextEdit14, whose number does not follow the sequence of
                        ' the other editors.
                        If (e.ColumnIndex = 9) Then
                            Me.TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            Me.TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            Me.TextEdit14.Visible = True
                            Me.TextEdit14.Focus()
                        End If

                    End If

                End If
            End If
        End With

    End Sub

End Class
